' Form that lists a badge holder's records for one competence period in a grid. sMontaPeriodo
' turns the competence text into start and end date strings kept in Di and Df, and the search
' handler rebuilds them before sCarregaGrade passes the competence, dates and badge to the manager
' object. sCarregaGrade writes one grid row per returned record and groups consecutive records by
' PIS number. Form_Load must run first, because it connects both manager objects to the database
' and builds the seven-column grid header. A separate button and the Enter key in the badge box
' only look up the person's name.
Imports VBLibrary
Imports VBLibrary.VBRUN

Class f77ListaOcorrenciaAFDT
    Private oAFDMgr As New o77AFDGerenciador
    Private oCadPes As New o77CadPessoa
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' Period start and end as dd/mm/yyyy strings. They stay empty until sMontaPeriodo runs with a
    ''' non-empty competence.
    ''' </summary>
    Dim Di As String = ""
    Dim Df As String = ""

    Private Sub cmdBusca_Click() Handles cmdBusca.Click

        ' An empty competence stops the search with error 535 before the period or the grid is
        ' touched.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            CR77Lib.oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If

        ' The period is rebuilt on every search, so Di and Df always follow the current
        ' competence.
        sMontaPeriodo()

        ' A blank or whitespace-only badge loads nothing and shows no message. The check trims the
        ' text, but the untrimmed text is what gets passed on.
        If Trim(txCracha.Text) <> "" Then

            ' If BuscaCracha returns Nothing, error 972 is shown and the grid keeps its previous
            ' contents.
            If Not (oCadPes.BuscaCracha(txCracha.Text) Is Nothing) Then
                sCarregaGrade()
            Else
                CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            End If

        End If

        ' Resets the hourglass set by sMontaPeriodo on every path through this handler.
        MousePointer = MousePointerConstants.vbArrow

    End Sub

    Private Sub sMontaPeriodo()

        Dim oPeriodo As New o77Periodo

        ' The guard is repeated here because the key and focus handlers call this method without
        ' checking.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then Exit Sub

        MousePointer = MousePointerConstants.vbHourglass

        With oPeriodo
            ' The start and end dates come from the competence together with the DiaFechamPonto
            ' parameter.
            .Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), L_LIB.oRegParam.DiaFechamPonto)
            Di = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            Df = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With

        ' txCompetencia_LostFocus treats a non-empty caption as a sign that the period is already
        ' built.
        lblPeriodo.Caption = Di + " / " + Df

        oPeriodo = Nothing

        MousePointer = MousePointerConstants.vbArrow

    End Sub

    Private Sub cmdBuscaPessoa_Click() Handles cmdBuscaPessoa.Click

        ' Cleared first so that an empty badge or a failed lookup does not leave the previous name
        ' showing.
        lblNome.Caption = ""

        If txCracha.Text = "" Then
            CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            Exit Sub
        End If

        MousePointer = MousePointerConstants.vbHourglass

        With oCadPes
            lblNome.Caption = .GetNomePessoa(txCracha.Text)
        End With

        MousePointer = MousePointerConstants.vbArrow

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro

        ' Only the SAI key does anything; any other button falls through to the cursor reset.
        If Button.Key = "SAI" Then
            VB6Methods.Unload6(Me)
            Exit Sub
        End If

Erro_Final:
        MousePointer = MousePointerConstants.vbArrow

        Exit Sub

Trata_Erro:
        CR_s77ExibeMsg(Err, "Operação")
        Resume Erro_Final

    End Sub

    Private Sub Form_Load() Handles Me.Load

        With Me
            setaHelpContextID(Me)
            .Icon = FMDI.Icon
            CR_s77SetLeftPos(Me, 0)
            sUsrPrivInd = A_Priv.LISTAOCORR

            With CRTBAR1
                .CR_MostraTitulo(HSIS.MostraTituloTBar)
                .CR_PermiteSelecao = False
                .CR_SetBarra("0")
            End With

            'Seta variaveis para o Gerenciador de AFD
            With oAFDMgr
                .BDClasse = HSIS.BDClasse
                ' Both objects get the same class and connection, which must be set before any
                ' search or lookup.
                SetaConexao(.BDConexao)
            End With

            'Seta variaveis para o Gerenciador de Pessoa
            With oCadPes
                .BDClasse = HSIS.BDClasse
                SetaConexao(.BDConexao)
            End With

            With grGrid
                .Cols = 7
                ' The row count follows the grid height at 230 per row, so the empty grid fills
                ' the visible area: a height of 2300 gives 10 rows, the header plus 9.
                .Rows = CInt(.Height / 230) 'Para trabalhar com altura
                .Row = 0
                .Col = 0
                .set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(0, 700)
                .Text = "Crachá"

                .Col = 1
                .set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(1, 3500)
                .Text = "Nome "

                .Col = 2
                .set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(2, 1200)
                .Text = "Data"

                .Col = 3
                .set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(3, 700)
                .Text = "Hora"

                .Col = 4
                .set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(4, 450)
                .Text = "T/S"

                .Col = 5
                .set_ColAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(5, 450)
                .Text = "Oper"

                .Col = 6
                .set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                ' The first six columns take 7000, and the last column gets the rest of the width
                ' minus a further 270, so a width of 10000 leaves 2730.
                .set_ColWidth(6, CInt(.Width - 7270))
                .Text = "Motivo"

            End With

        End With

    End Sub

    Private Sub sCarregaGrade()

        On Error GoTo Trata_Erro

        Dim oColTrab As New Collection
        Dim oReg As New o77AFDTTR2

        Dim oPessoaPto As o77PessoaPto

        Dim sPIS As String = ""

        MousePointer = MousePointerConstants.vbHourglass
        cmdBusca.Enabled = False

        Dim iIndexTpMarcacao As Short

        With grGrid
            ' Setting Rows to 1 clears all data rows, and the height-based count then brings blank
            ' rows back.
            .Rows = 1
            'Para trabalhar com altura
            .Rows = CInt(.Height / 230)
        End With

        ' Next grid row to write; data starts at row 1, just below the header.
        iIndexTpMarcacao = 1

        ' PIS of the last person written. It starts empty, so the first record always writes a
        ' badge and a name.
        sPIS = ""

        With oAFDMgr
            .Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
            .DataInicio = Di
            .DataFim = Df
            oColTrab = .BuscaOcorrencias(txCracha.Text)

            ' With no records, a message goes into row 1 and column 1's alignment changes to left.
            If oColTrab.Count = 0 Then

                With grGrid
                    .Row = 1
                    .Col = 1
                    .set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    .Text = "Ponto normal - sem ocorrências!"
                    .CellFontBold = True
                End With

            Else

                For Each oReg In oColTrab

                    With grGrid
                        .Row = iIndexTpMarcacao

                        ' A change of PIS starts a new group. Every group after the first skips
                        ' one row: if person A fills rows 1–2, the index is 3, it moves to 4, row
                        ' 3 stays blank and B starts at row 4.
                        If oReg.NroPIS <> sPIS Then

                            If iIndexTpMarcacao > 1 Then

                                iIndexTpMarcacao = iIndexTpMarcacao + 1
                                ' Grows the grid by one row whenever the index passes the last
                                ' row, so Rows stays one above the index.
                                If iIndexTpMarcacao > .Rows - 1 Then .Rows = iIndexTpMarcacao + 1
                                .Row = iIndexTpMarcacao

                            End If

                            ' Badge and name come from the person found by PIS, not from the typed
                            ' badge.
                            oPessoaPto = oCadPes.BuscaPIS(oReg.NroPIS)

                            .Col = 0
                            .set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                            .Text = oPessoaPto.Cracha

                            .Col = 1
                            .set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                            .Text = oPessoaPto.Nome

                            sPIS = oReg.NroPIS

                        End If

                        .Col = 2
                        .set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        .Text = VB6Methods.Format6(oReg.DataMarcacao, "dd/mm/yyyy", 0, 0)

                        .Col = 3
                        .set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        .Text = VB6Methods.Format6(oReg.HoraMarcacao, "#0:#0", 0, 0)

                        .Col = 4
                        .set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        ' Joins the type and the sequence number, so type X with sequence 3 shows
                        ' as X/3.
                        .Text = oReg.TipoMarcacao + "/" + CStr(oReg.NroSeqEmpregado)

                        .Col = 5
                        .set_ColAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        .Text = oReg.TipoOperacao

                        .Col = 6
                        .set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                        .Text = oReg.Motivo

                        iIndexTpMarcacao = iIndexTpMarcacao + 1
                        If iIndexTpMarcacao > .Rows - 1 Then .Rows = iIndexTpMarcacao + 1

                    End With

                    ' Lets the form repaint during long loads. cmdBusca stays disabled, so a
                    ' second search cannot start from that button.
                    VB6Methods.DoEvents6()

                Next

            End If
        End With

Fim:
        ' Reached both after a normal load and after an error, so the button and cursor are always
        ' restored.
        cmdBusca.Enabled = True
        MousePointer = MousePointerConstants.vbArrow

        Exit Sub

Trata_Erro:
        CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume Fim
        Resume

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

        ' Errors are ignored so that unloading always finishes.
        On Error Resume Next

        CR_s77SetLeftPos(Me, 1)

        oAFDMgr = Nothing
        oCadPes = Nothing

    End Sub

    Private Sub txCompetencia_KeyPress(ByRef KeyAscii As Short) Handles txCompetencia.KeyPress

        ' Enter (13) builds the period and its label at once.
        If KeyAscii = 13 Then
            sMontaPeriodo()
        End If

    End Sub

    Private Sub txCompetencia_LostFocus() Handles txCompetencia.LostFocus
        ' Only builds the period when the label is empty. A later edit followed by leaving the box
        ' does not refresh it; Enter or a search does.
        If lblPeriodo.Caption = "" Then sMontaPeriodo()
    End Sub

    Private Sub txCracha_KeyPress(ByRef KeyAscii As Short) Handles txCracha.KeyPress

        If KeyAscii = 13 Then
            ' Enter in the badge box only looks up the name; it does not load the grid.
            cmdBuscaPessoa_Click()
        End If

    End Sub

End Class
