' A form that lists manufacturer records in a two-column grid, shows the chosen record's fields on
' a second tab, and adds, edits, deletes or saves records from toolbar buttons. Toolbar clicks go
' to CRTBAR1_Clicado, which checks the user's privilege, calls the oCadFabREP repository, writes
' an audit entry and then simulates a Cancel click so the fields are cleared and the grid is
' reloaded. Grid clicks put the record code into txCodigo and call sCarregaObjeto to fill the
' fields. txCodigo.Text serves as the current key, oFabricante holds the current record, and
' fLoading keeps programmatic text changes from switching the toolbar into its edited state.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports CRSegMgr80
Imports CRToolBar80

Friend Class f77CadFabricante
	Inherits VB6Form
	
	''' <summary>
	''' Repository: Carrega fills its Fabricantes collection, and its default indexer with 1 gives
	''' the first loaded record.
	''' </summary>
	Private oCadFabREP As New o77CadFabricante
	''' <summary>
	''' Also used as the loop variable in sCarregaGrade, so after a grid load it holds the last
	''' listed record until sCarregaObjeto or INCLUI replaces it.
	''' </summary>
	Private oFabricante As o77Fabricante
	' Instancia o gerenciador de relatório do Designer
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios


	' Privilégios
	Dim sUsrPrivInd As String = ""

	Dim fLoading As Boolean
	''' <summary>
	''' Decides whether SALVA calls Inclui or Edita, and which word goes into the audit text.
	''' </summary>
	Dim fInclusao As Boolean

	''' <summary>
	''' One-shot flag: sCarregaGrade clears it after the automatic selection, so later reloads do
	''' not select again.
	''' </summary>
	Dim fModoExibe As Boolean

	Public Delegate Sub SelecaoEventHandler(ByVal oFabricante As o77Fabricante)
	''' <summary>
	''' Raised with the current record when Select is pressed, just before the form unloads.
	''' </summary>
	Public Event Selecao As SelecaoEventHandler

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
		Me.CRTBAR1.CR_MostraTitulo(Mostra)
	End Sub

	''' <summary>
	''' When ModoSelecao is True and pCodigo is above 0, the grid load fills that record and clicks
	''' Select itself. Column 1 gets the grid width minus 1265, e.g. a width of 5000 leaves 3735.
	''' </summary>
	Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
		Me.CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)

		Me.CRTBAR1.CR_PermiteSelecao = ModoSelecao
		Me.CRTBAR1.CR_SetBarra("1222220")
		Me.fModoExibe = ModoSelecao
		Me.txCodigo.Text = Val(pCodigo)

		With Me.grGrid
			.Cols = 2
			.Row = 0
			.Col = 0
			.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
			.ColWidth(0) = 950
			.Text = "Cód."

			.Col = 1
			.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
			.ColWidth(1) = CInt(.Width - 1265)
			.Text = "Denominação"
		End With

		Me.sCarregaGrade()


		' OBRIGATÓRIO: sempre após o último comando
		Me.Show(0, Nothing)
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		' Any runtime error shows a message and resumes at L0, which resets the mouse pointer.
		On Error GoTo L1
		Dim sSQL As String = ""

		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
				Exit Sub

			Case "SELECT"
				RaiseEvent Selecao(Me.oFabricante)
				VB6Methods.Unload6(Me)
				Exit Sub

			Case "EDITA"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
				Me.fInclusao = False
				Me.SSTab1.Tab = 1
				Me.SSTab1.TabCaption(1) = "Edição"
				Me.SSTab1.TabEnabled(1) = True

				Me.CRTBAR1.CR_SetBarra("2112110")

			Case "INCLUI"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
				sLimpaTela()
				Me.fInclusao = True
				' The next code from Proximo is only displayed here; nothing is stored until SALVA
				' calls Inclui.
				Me.txCodigo.Text = CStr(Me.oCadFabREP.Proximo())
				Me.oFabricante = New o77Fabricante()

				Me.CRTBAR1.CR_SetBarra("2222120")
				Me.SSTab1.Enabled = True
				Me.SSTab1.Tab = 1
				Me.SSTab1.TabEnabled(1) = True
				Me.SSTab1.TabCaption(1) = "Inclusão"

			Case "EXCLUI"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub
				If Me.txCodigo.Text = "" Then Exit Sub

				' A manufacturer is deleted only when no CPA_DISPOSITIVO row references its code.
				' Val turns the text into a number before it is placed in the SQL.
				sSQL = "Select * from CPA_DISPOSITIVO where CodFabricante = " & CStr(Val(Me.txCodigo.Text))
				If HSIS.BDConexao.Execute(sSQL, , 0).EOF Then
					Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
					Me.oFabricante.Codigo = CShort(Me.txCodigo.Text)
					Me.oCadFabREP.Exclui(Me.oFabricante)

					oAudit.CR_Registra("Cad. Fabricante/Exclusão Código: " & txCodigo.Text)

					' The simulated Cancel click resets the tabs, clears the fields and reloads
					' the grid so the deleted row disappears.
					Me.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crCancela)

				Else
					' Existem outras tabelas que referenciam os modelos desse fabricante.
					' Não é possível excluir o fabricante.
					oErr.CR_Msg(309, 16, "Cad Fabricante")
				End If

			Case "SALVA"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub

				' The company name is the only field required; an empty value stops the save
				' before the repository is called.
				If Trim(Me.txRazaoSocial.Text) = "" Then
					Call oErr.CR_ExibeErros(978, "", 16, "Crítica", 1)
					Exit Sub
				End If
				
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

				With Me.oFabricante
					' CShort raises an error on non-numeric text, and that error is handled by L1.
					.Codigo = CShort(Me.txCodigo.Text)
					.RazaoSocial = Me.txRazaoSocial.Text
					.CNPJ = Me.txCNPJ.Text
					.CodigoMTE = Me.txCodigoMTE.Text

					If Me.fInclusao Then
						Me.oCadFabREP.Inclui(Me.oFabricante)
					Else
						Me.oCadFabREP.Edita(Me.oFabricante)
					End If
					oAudit.CR_Registra("Cad. Fabricante/" & _
										If(Me.fInclusao, "Inclui/", "Edita/") & _
										"Código: " & txCodigo.Text)
				End With
				Me.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crCancela)

			Case "CANCELA"
				Me.CRTBAR1.CR_SetBarra("1222220")
				Me.SSTab1.Tab = 0
				Me.SSTab1.TabCaption(1) = "..."
				Me.SSTab1.TabEnabled(1) = False
				Me.fInclusao = False
				Me.sLimpaTela()

				Me.sCarregaGrade()


			Case "IMPRIME"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
				VB6Methods.DoEvents6()

		End Select

L0:
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
L1:
		CR_s77ExibeMsg(Err(), "Operação")
		Resume L0
	End Sub
	
	''' <summary>
	''' Fields are filled only when Fabricantes is not Nothing; otherwise the text boxes keep their
	''' earlier values.
	''' </summary>
	Private Sub sCarregaObjeto()
		On Error GoTo L1
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		Me.fLoading = True

		With Me.oCadFabREP
			.Carrega(CShort(Val(Me.txCodigo.Text)))

			If Not .Fabricantes Is Nothing Then
				Me.oFabricante = Me.oCadFabREP(1)
				With Me.oFabricante
					Me.txRazaoSocial.Text = .RazaoSocial
					Me.txCNPJ.Text = .CNPJ
					Me.txCodigoMTE.Text = .CodigoMTE
				End With
			End If
		End With

L0:
		Me.fLoading = False
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
L1:
		CR_s77ExibeMsg(Err(), "Busca Dados")
		Resume L0
	End Sub
	
	Private Sub sCarregaGrade()
		Dim iCont As Short
		Dim iPosReg As Short

		On Error GoTo L1

		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		Me.fLoading = True

		With Me.grGrid
			.Rows = 1
			' The row count fills the visible area at 230 units per row, e.g. a height of 2300
			' gives 10 rows, one header and nine blank rows; the loop adds rows when there are
			' more records.
			.Rows = CInt(Me.grGrid.Height / 230)

			iCont = 0
			With oCadFabREP
				.Carrega(0)

				For Each Me.oFabricante In .Fabricantes
					iCont = iCont + 1
					With Me.grGrid
						If iCont > .Rows - 1 Then
							.Rows = iCont + 1
						End If

						.Row = iCont
						.Col = 0
						' Pads codes to four digits, e.g. 7 becomes "0007"; the grid click
						' handlers turn it back into 7 with CShort.
						.Text = VB6Methods.Format6(Me.oFabricante.Codigo, "000#", 0, 0)

						' Remembers the row matching txCodigo; iPosReg stays 0, the header row,
						' when no row matches.
						If Val(Me.txCodigo.Text) = Me.oFabricante.Codigo Then
							iPosReg = iCont
						End If

						.Col = 1
						.Text = Me.oFabricante.RazaoSocial
					End With

					VB6Methods.DoEvents6()
				Next
			End With

			If iCont > 0 Then
				Me.SSTab1.Enabled = True
				If Me.fModoExibe And Val(Me.txCodigo.Text) > 0 Then
					Me.sCarregaObjeto()
					Me.grGrid.Row = iPosReg
					Me.grGrid.Col = 0
					Me.grGrid.ColSel = Me.grGrid.Cols - 1
					Me.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crSeleciona)
					Me.fModoExibe = False
				End If
			End If
		End With

L0:
		Me.fLoading = False
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
L1:
		CR_s77ExibeMsg(Err(), "Carga da Tela")
		Resume L0
	End Sub
	
	Private Sub sLimpaTela()
		On Error GoTo L1
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		Me.fLoading = True

		Me.txCodigo.Text = ""
		Me.txRazaoSocial.Text = ""
		Me.txCNPJ.Text = ""
		Me.txCodigoMTE.Text = ""

L0:
		Me.fLoading = False
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
L1:
		CR_s77ExibeMsg(Err(), "Limpeza da Tela")
		Resume L0
	End Sub

	Private Sub Form_Load() Handles MyBase.Load

		Call setaHelpContextID(Me)

		Me.Icon = FMDI.Icon
		Call CR_s77SetLeftPos(Me, 0)
		Call CR_s77SetRPreviewDim(Me.Report1, Me.lblTitulo.Caption)

		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaption(1) = "..."
		Me.SSTab1.TabEnabled(1) = False

		' The privilege key and the repository's database class and connection are set here,
		' before any toolbar action uses them.
		sUsrPrivInd = A_Priv.CadFabricantes

		With oCadFabREP
			.BDClasse = HSIS.BDClasse
			Call SetaConexao(.BDConexao)
		End With

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

		On Error Resume Next

		Call CR_s77SetLeftPos(Me, 1)

		' Releases both objects; On Error Resume Next keeps the unload going if this fails.
		oCadFabREP = Nothing
		oFabricante = Nothing

	End Sub

	Private Sub grGrid_Click() Handles grGrid.Click
		With Me.grGrid
			.Col = 0
			' A click on a blank filler row clears the current code instead of loading a record.
			If .Text = "" Then
				Me.txCodigo.Text = ""
				Me.CRTBAR1.CR_SetBarra("1222220")
			Else
				Me.txCodigo.Text = CStr(CShort(.Text))
				Call Me.sCarregaObjeto()
				Me.CRTBAR1.CR_SetBarra("2112110")
				.ColSel = .Cols - 1
			End If
		End With
	End Sub

	Private Sub grGrid_DblClick() Handles grGrid.DblClick
		With Me.grGrid
			.Col = 0
			If .Text = "" Then
				Me.txCodigo.Text = ""
				Me.CRTBAR1.CR_SetBarra("1222220")
			Else
				Me.txCodigo.Text = CStr(CShort(.Text))
				Call Me.sCarregaObjeto()
				' Unlike a single click, a double click also presses Select, which raises Selecao
				' and unloads the form.
				Me.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crSeleciona)
				.ColSel = .Cols - 1
			End If
		End With
	End Sub

	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		' Leaving the edit tab discards pending changes through the Cancel path.
		If PreviousTab = 1 Then
			Me.CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crCancela)
		End If
	End Sub

	Private Sub txCNPJ_Change() Handles txCNPJ.Change
		' User typing switches the toolbar state, while fLoading suppresses this during
		' programmatic fills.
		If Not Me.fLoading Then
			Me.CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub

	Private Sub txCodigoMTE_Change() Handles txCodigoMTE.Change
		If Not Me.fLoading Then
			Me.CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub

	Private Sub txRazaoSocial_Change() Handles txRazaoSocial.Change
		If Not Me.fLoading Then
			Me.CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub
End Class
