' Builds the filter lists for this report form from data sets and lets the user select or clear
' whole lists. The cargo and lotação lists are refilled from oCargo and oLot, each showing either
' enabled or disabled entries depending on a checkbox. PL1 is set up as a code lookup over either
' the lotação structure or the saved queries for this form, depending on the button index. Saving
' a query disables the filter frames, shows the save panel and loads a grid with every saved query
' stored under this form's name.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class F77RelOcorrencias
	Inherits VBLibrary.VB6Form

    Private lCodPessoa As Integer, nroPrm As Short

	Public vTpOper As Integer
    '   iTipoTela indica o tipo de tela
    '   =1 se tela normal
    '   =2 se tela de folhas de ponto
    Public iTipoTela As Short

	''' <summary>
	''' The As String clause applies to both names, so dtInicioApur is a String too, not an Object.
	''' </summary>
	Private dtInicioApur, dtFinalApur As String
	Private ListaJornadaDia As List(Of o77HorarioJornada)

	Private b As Boolean
    Private iUltimaMarcada As Short

	'Str que será utilizada para receber o valor a exportar para o Excel

    Private components As System.ComponentModel.IContainer

    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbrangencia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optAbono As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    ''' <summary>
    ''' Sets the connection and company before MontaSet so the query runs against the current
    ''' database; the list is cleared first, so each click replaces its contents rather than
    ''' appending.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click
        CR77LibLogin.SetaConexao(oCargo.BD)
        oCargo.TipoBanco = HSIS.BDClasse
        oCargo.CodEmpresa = P_EmpCargo
        oCargo.TotalSet = True
        oCargo.OrdemSet = 1
        ' Checked (Value 1) requests Habilitado = 0 and unchecked requests 1, so the list shows
        ' one group or the other, never both.
        If Check1.Value = 1 Then
            oCargo.Habilitado = 0
        Else
            oCargo.Habilitado = 1
        End If

        oCargo.MontaSet()

        LstCargo.Clear()
        ' Reading continues while Retorno is 0; if MontaSet returns nonzero at once, the list
        ' stays empty.
        Do While oCargo.Retorno = 0
            ' Pads the code to 8 characters so the names line up, e.g. code "12" becomes "12" plus
            ' six spaces, then " - " and the name; codes longer than 8 are cut to 8.
            LstCargo.AddItem(Strings.Left(oCargo.CodCargo & Space(8), 8) & " - " & oCargo.Denominacao)
            oCargo.LeProximo()
        Loop
    End Sub

    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
        oLot.CodEmpresa = P_EmpLotac
        oLot.TotalSet = True
        ' Same rule as the cargo list: checked requests LotAtiva = 0, unchecked 1.
        If chkDesabilitadas.Value = 1 Then
            oLot.LotAtiva = 0
        Else
            oLot.LotAtiva = 1
        End If

        oLot.MontaSet(crEnumLotSelectSet.cr0Lotacao)
        lstLotacao.Clear()
        Do While oLot.Retorno = 0
            ' Pads or cuts the lotação code to 17 characters before the name.
            lstLotacao.AddItem(Strings.Left(oLot.CodLotacao & Space(17), 17) & " - " & oLot.Denominacao)
            oLot.LeProximo(crEnumLotSelectSet.cr0Lotacao)
        Loop
    End Sub

    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim i As Short
        ' The list is hidden while every item is deselected so it is not redrawn after each
        ' change, then shown again.
        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = False
        Next
        lstLotacao.Visible = True
    End Sub

    Private Sub cmdInicializa_Click() Handles cmdInicializa.Click
        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""

        pLimpaTela()

    End Sub

    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim i As Short
        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = True
        Next
        lstLotacao.Visible = True
    End Sub

    ''' <summary>
    ''' Index chooses which lookup PL1 opens; with any value other than 0 or 1, no case matches and
    ''' PL1 keeps the title, fields and SQL from its previous setup.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoCodigo

        PL1.Indice = Index
        Select Case Index
            Case 0
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
            Case 1
                PL1.Titulo = "Consultas Predefinidas"
                ' The DISTINCT keyword inside the field name makes each saved query code appear
                ' only once in the lookup.
                PL1.Campo1 = "DISTINCT csfCodConsulta"
                PL1.Campo2 = "csfNomeConsulta"
                ' Limits the lookup to filters saved under this form's name, the same name
                ' sMontaGrid uses.
                PL1.Sql = "CPA_SALVA_FILTROS where csfNomeTela = 'F77RelOcorrencias'"
                PL1.SqlOrdCod = " ORDER BY csfCodConsulta"
                PL1.SqlOrdAlfa = " ORDER BY csfNomeConsulta"
        End Select
        PL1.Ativa()

    End Sub

    Private Sub cmdSalva_Click() Handles cmdSalva.Click
        CRTBAR1.CR_SetBarra("0000002")
        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""

        'Coloca os Frames invisiveis
        FrmDataRetroagida.Enabled = False
        frmCompet.Enabled = False
        frmConsulta.Enabled = False
        frmMatr.Enabled = False

        'Torna visivel os campos para salvar a consulta
        FrameSalvaCons.Visible = True
        FrameSalvaCons.Top = 2160
        FrameSalvaCons.Left = 1020
        CRTBAR2.CR_SetBarra("122220")

        'Monta o Grid
        sMontaGrid()

    End Sub

	''' <summary>
	''' Row 0 holds the headers and saved queries fill rows from 1 down; TxNome stays disabled until
	''' a row is chosen elsewhere.
	''' </summary>
	Sub sMontaGrid()
		TxNome.Text = ""
		TxCodigo.Text = ""
		TxNome.Enabled = False

		CRTBAR2.CR_SetBarra("122220")
		TxNome.Enabled = False

        Dim i As Short
        With Grid
            .Clear()
            .Cols = 2

            ' Altura do grid = 4935
            .Rows = .Height / 235
            .ColWidth(0) = 1500
            .ColWidth(1) = 4522

            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Descrição"

            oSalvaFil.NomeTela = "F77RelOcorrencias"
            oSalvaFil.TotalSet = True
            oSalvaFil.MontaSet()

            i = 0
            Do While oSalvaFil.Retorno = 0
                i = i + 1
                .Row = i

                .Col = 0
                .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                .Text = oSalvaFil.CodConsulta

                .Col = 1
                .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                .Text = oSalvaFil.NomeConsulta

                ' Adds a row when the last row is reached, e.g. at i = 20 of 21 rows, Rows becomes
                ' 22, so a blank row always remains after the last query.
                If i >= Grid.Rows - 1 Then
                    Grid.Rows += 1
                End If

                oSalvaFil.LeProximo()
            Loop
        End With
	End Sub

	''' <summary>
	''' Selects every item in LstCargo; Command2 clears them.
	''' </summary>
	Private Sub Command1_Click() Handles Command1.Click
		Dim i As Short
		LstCargo.Visible = False
		For i = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(i) = True
		Next
		LstCargo.Visible = True
	End Sub

	''' <summary>
	''' Selects every item in lstCliente.
	''' </summary>
	Private Sub Command10_Click() Handles Command10.Click
		Dim i As Short
		lstCliente.Visible = False
		For i = 0 To lstCliente.ListCount - 1
			lstCliente.Selected(i) = True
		Next
		lstCliente.Visible = True
	End Sub
	Private Sub Command2_Click() Handles Command2.Click
		Dim i As Short
		LstCargo.Visible = False
		For i = 0 To LstCargo.ListCount - 1
			LstCargo.Selected(i) = False
		Next
		LstCargo.Visible = True
	End Sub

	''' <summary>
	''' Selects every item in lstFilial; Command4 clears them.
	''' </summary>
	Private Sub Command3_Click() Handles Command3.Click
		Dim i As Short
		lstFilial.Visible = False
		For i = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(i) = True
		Next
		lstFilial.Visible = True
	End Sub

	Private Sub Command4_Click() Handles Command4.Click
		Dim i As Short

		lstFilial.Visible = False
		For i = 0 To lstFilial.ListCount - 1
			lstFilial.Selected(i) = False
		Next
		lstFilial.Visible = True
	End Sub
	''' <summary>
	''' Selects every item in LstEscala; Command6 clears them.
	''' </summary>
	Private Sub Command5_Click() Handles Command5.Click
		Dim i As Short
		LstEscala.Visible = False
		For i = 0 To LstEscala.ListCount - 1
			LstEscala.Selected(i) = True
		Next
		LstEscala.Visible = True
	End Sub

	Private Sub Command6_Click() Handles Command6.Click
		Dim i As Short
		LstEscala.Visible = False
		For i = 0 To LstEscala.ListCount - 1
			LstEscala.Selected(i) = False
		Next
		LstEscala.Visible = True
	End Sub

	''' <summary>
	''' Selects every item in LstCentroCusto; Command8 clears them.
	''' </summary>
	Private Sub Command7_Click() Handles Command7.Click
		Dim i As Short
		LstCentroCusto.Visible = False
		For i = 0 To LstCentroCusto.ListCount - 1
			LstCentroCusto.Selected(i) = True
		Next
		LstCentroCusto.Visible = True
	End Sub
	Private Sub Command8_Click() Handles Command8.Click
		Dim i As Short
		LstCentroCusto.Visible = False
		For i = 0 To LstCentroCusto.ListCount - 1
			LstCentroCusto.Selected(i) = False
		Next
		LstCentroCusto.Visible = True
	End Sub

End Class
