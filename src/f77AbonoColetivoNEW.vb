' Builds lists of cargos and lotações from the oCargo and oLot data objects, with checkboxes that
' switch which enabled state is read, and lets the user select or clear every lotação or marcação
' entry. The justification and occurrence buttons clear the current choice, then open a new lookup
' form held in a WithEvents field so this form can handle its events.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f77AbonoColetivoNew
	Inherits VBLibrary.VB6Form

	Dim oResumo As CRResMgr80.CRGerenciadorResumos


	Dim fLoading As Boolean

	Private WithEvents fCadAFDTMot As f77CadAFDTMotivos
	Private WithEvents fCadOcorr As f77CadOcorrenciasNew



	Dim vOcor() As TD_PtoOcor

	Dim lSeq As Integer

	''' <summary>
	''' Reset to 0 each time a new justification lookup opens, so an earlier pick is not carried
	''' over.
	''' </summary>
	Dim lCodJust As Integer

	Private components As System.ComponentModel.IContainer
	Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

	Private Sub Check1_Click() Handles Check1.Click
		With oCargo
			CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = CR77LibLogin.HSIS.BDClasse
			.CodEmpresa = P_EmpCargo
			.TotalSet = True
			.OrdemSet = 1
			' Checked passes 0 and unchecked passes 1, so ticking the box reads the other group of
			' cargos.
			.Habilitado = IIf(Check1.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
			.MontaSet()

			LstCargo.Clear()
			' Reads rows until Retorno is no longer 0, which ends the set.
			Do While oCargo.Retorno = 0
				' Pads the code to 8 characters, so code 12 shows as "12" plus six spaces, then "
				' - " and the name.
				LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
				.LeProximo()
			Loop

		End With
	End Sub

	Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
		With oLot
			.CodEmpresa = P_EmpLotac

			.TotalSet = True
			' Same inversion as the cargo filter: checked sends 0 and unchecked sends 1.
			.LotAtiva = IIf(chkDesabilitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
			.MontaSet(crEnumLotSelectSet.cr0Lotacao)
			lstLotacao.Clear()
			Do While oLot.Retorno = 0
				lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)
				.LeProximo(crEnumLotSelectSet.cr0Lotacao)
			Loop
		End With
	End Sub

	Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
		Dim i As Short
		' The list is hidden while every entry is toggled and shown again afterwards.
		lstLotacao.Visible = False
		For i = 0 To lstLotacao.ListCount - 1
			lstLotacao.Selected(i) = False
		Next
		lstLotacao.Visible = True
	End Sub

	Private Sub cmdDesmTodas_Click() Handles cmdDesmTodas.Click
		Dim i As Short
		For i = 0 To ListMarcacao.ListCount - 1
			ListMarcacao.Selected(i) = False
		Next
	End Sub

	Private Sub cmdJustificativa_Click() Handles cmdJustificativa.Click
		lCodJust = 0
		lblJustificativa.Caption = ""
		fCadAFDTMot = New f77CadAFDTMotivos
		VBLibrary.VB6Methods.Load6(fCadAFDTMot)
		fCadAFDTMot.Exibe(True, 0)
	End Sub

	Private Sub cmdMarca_Click() Handles cmdMarca.Click
		Dim i As Short
		lstLotacao.Visible = False
		For i = 0 To lstLotacao.ListCount - 1
			lstLotacao.Selected(i) = True
		Next
		lstLotacao.Visible = True
	End Sub

	Private Sub cmdPListOcor_Click() Handles cmdPListOcor.Click
		lblCodOA.Caption = ""
		lblOAbDescricao.Caption = ""
		fCadOcorr = New f77CadOcorrenciasNew
		VBLibrary.VB6Methods.Load6(fCadOcorr)

		fCadOcorr.Exibe(True, 50, False)

		' Set only after Exibe has been called.
		fCadOcorr.bGeraTabAux = False

	End Sub

End Class
