' Lets the user save the form's current filter choices as a named query, reload them later and
' delete them, all through oSalvaFil. The CRTBAR2 toolbar drives a small save panel: INCLUI or
' EDITA sets vTpOper, and SALVA writes one row per filter through pSalvaFiltros, deleting the old
' rows first when editing. SAI hides the panel and re-enables the frames that cmdSalva_Click
' disabled. pBuscaFiltros reads the rows stored under the code in TxCodConsulta and reselects the
' matching list entries, after pLimpaTela has cleared every filter. Any click on a filter list
' clears the collaborator marks in ListColab.
Imports VBLibrary

Partial Friend Class f77ProcessaMarcacaoNew
    Inherits VB6Form

    Private Sub CRTBAR2_Clicado(ByVal Button As Object) Handles CRTBAR2.Clicado
        ' A runtime error in any branch is skipped and execution continues with the next
        ' statement, so a failing oSalvaFil call does not stop the branch from reaching its
        ' closing toolbar click.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                ' Resets the mode to none, hides the save panel and re-enables the two frames that
                ' cmdSalva_Click disabled.
                vTpOper = 0

                Me.FrameSalvaCons.Visible = False

                Me.CRTBAR1.CR_SetBarra("0000001")
                FrameProcessamento.Enabled = True
                Me.frmConsulta.Enabled = True
            Case "SALVA"
                If Me.TxNome.Text = "" Then
                    VB6Methods.MsgBox6("Informe o nome da Consulta!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly)
                    Me.TxNome.SetFocus()
                    Exit Sub
                End If
                ' When editing, every stored row of this query code is deleted first.
                ' pSalvaFiltros then rewrites the full set, so filters the user has unselected
                ' since the last save are not kept.
                If vTpOper = 2 Then
                    With oSalvaFil
                        .NomeTela = "f77ProcessaMarcacaoNew"
                        .CodConsulta = TxCodigo.Text
                        .Exclui()
                    End With
                End If

                Call pSalvaFiltros()

                ' Closes the panel by simulating the exit button once saving is done.
                Me.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crSai)

            Case "EDITA"
                vTpOper = 2 'Edita
                Me.CRTBAR2.CR_SetBarra("2221100")
                Me.TxNome.Enabled = True
                Me.TxNome.SelStart = 0
                ' Selects the whole current name, so typing replaces it.
                Me.TxNome.SelLength = VB6Methods.Len6(Me.TxNome.Text)
                Me.TxNome.SetFocus()
            Case "INCLUI"
                vTpOper = 1 'Inclui
                Me.CRTBAR2.CR_SetBarra("2221100")
                With oSalvaFil
                    ' A new query takes the next code from oSalvaFil. Nothing is stored until
                    ' SALVA.
                    Me.TxCodigo.Text = .ConsultaProxIncl
                    Me.TxNome.Enabled = True
                    Me.TxNome.SetFocus()
                End With
            Case "EXCLUI"
                vTpOper = 0 'Nothing
                ' Without a loaded code there is nothing to delete, so the user is warned and the
                ' panel stays open.
                If Trim(Me.TxCodigo.Text) = "" Then
                    VB6Methods.MsgBox6("Selecione uma consulta para a exclusão", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Crítica")
                    Exit Sub
                End If

                ' 6 is the Yes answer of a message box. Any other answer skips the delete, but the
                ' panel is still closed below.
                If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = 6 Then
                    With oSalvaFil
                        .NomeTela = "f77ProcessaMarcacaoNew"
                        .CodConsulta = TxCodigo.Text
                        .Exclui()
                    End With
                End If

                Me.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crSai)
            Case "CANCELA"
                vTpOper = 0
                Me.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crAnterior)
        End Select
    End Sub
    ''' <summary>
    ''' Stores each filter as one row keyed by screen name, query code and control name, with a
    ''' fresh CampoIndex taken from CampoProxIncl. BuscaChave picks Salva(1) when no row is found
    ''' and Salva(2) when one already exists.
    ''' </summary>
    Private Sub pSalvaFiltros()

        If Me.TxNome.Text = "" Then
            VB6Methods.MsgBox6("Informe o nome da Consulta!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly)
            Me.TxNome.SetFocus()
            Exit Sub
        End If

        Dim i As Integer
        With oSalvaFil
            .NomeTela = "f77ProcessaMarcacaoNew"
            .CodConsulta = TxCodigo.Text
            .NomeConsulta = TxNome.Text
            ' Both check boxes are always stored, checked or not, so reloading restores an
            ' unchecked state as well.
            .CampoFiltro = "chkDesabilitadas"
            .CampoIndex = .CampoProxIncl
            .ConteudoFiltro = chkDesabilitadas.Value
            If Not .BuscaChave Then
                .Salva(1)
            Else
                .Salva(2)
            End If

            .CampoFiltro = "Check1"
            .CampoIndex = .CampoProxIncl
            .ConteudoFiltro = Check1.Value
            If Not .BuscaChave Then
                .Salva(1)
            Else
                .Salva(2)
            End If

            ' For the lists, only selected entries are stored, one row per entry, holding the
            ' entry's full text. A list with three selected entries yields three rows with the
            ' same CampoFiltro and different CampoIndex values.
            For i = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(i) = True Then
                    .CampoFiltro = "lstFilial"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = lstFilial.List(i)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For i = 0 To lstLotacao.ListCount - 1
                If lstLotacao.Selected(i) = True Then
                    .CampoFiltro = "lstLotacao"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = lstLotacao.List(i)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For i = 0 To LstCargo.ListCount - 1
                If LstCargo.Selected(i) = True Then
                    .CampoFiltro = "LstCargo"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstCargo.List(i)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For i = 0 To LstEscala.ListCount - 1
                If LstEscala.Selected(i) = True Then
                    .CampoFiltro = "LstEscala"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstEscala.List(i)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For i = 0 To LstSuperv.ListCount - 1
                If LstSuperv.Selected(i) = True Then
                    .CampoFiltro = "LstSuperv"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstSuperv.List(i)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

            For i = 0 To LstHorario.ListCount - 1
                If LstHorario.Selected(i) = True Then
                    .CampoFiltro = "LstHorario"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstHorario.List(i)
                    If Not .BuscaChave Then
                        .Salva(1)
                    Else
                        .Salva(2)
                    End If
                End If
            Next

        End With
        ' Refreshes the grid after the rows are written.
        sMontaGrid()
    End Sub
    ''' <summary>
    ''' Puts every filter back to its empty state: both check boxes are unchecked and no entry is
    ''' selected in any filter list.
    ''' </summary>
    Private Sub pLimpaTela()
        Dim i As Integer

        chkDesabilitadas.Value = VBRUN.CheckBoxConstants.vbUnchecked
        Check1.Value = VBRUN.CheckBoxConstants.vbUnchecked

        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next

        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = False
        Next

        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = False
        Next

        For i = 0 To LstEscala.ListCount - 1
            LstEscala.Selected(i) = False
        Next

        For i = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(i) = False
        Next

        For i = 0 To LstHorario.ListCount - 1
            LstHorario.Selected(i) = False
        Next

        ' Collaborator marks are cleared too, since they were made under the filters just removed.
        Call sLimpaColabs()

    End Sub
    ''' <summary>
    ''' Only unmarks the collaborators; the list contents stay as they are.
    ''' </summary>
    Private Sub sLimpaColabs()

        'Limpa marca dos colabs
        Dim i As Integer

        For i = 0 To ListColab.ListCount - 1
            ListColab.Selected(i) = False
        Next

    End Sub
    Private Sub pBuscaFiltros()
        'Seleciona Filtros
        If TxCodConsulta.Text <> "" Then
            ' Clearing first makes the loaded query replace the current selection instead of
            ' adding to it. With an empty code, nothing on the screen changes.
            pLimpaTela()

            Dim i As Integer
            With oSalvaFil
                .NomeTela = "f77ProcessaMarcacaoNew"
                .CodConsulta = TxCodConsulta.Text
                .TotalSet = False
                .MontaSet()
                ' MontaSet loads the rows of this query, and Retorno stays 0 while a row is
                ' current. LeProximo advances, so each row sets one filter.
                While .Retorno = 0
                    If .CampoFiltro = "lstFilial" Then
                        For i = 0 To lstFilial.ListCount - 1
                            ' Each branch matches the saved text against the list entries by only
                            ' part of the text. Filial compares the numeric value of the first 4
                            ' characters, so "0012 X" and "12 Y" match, because Val gives 12 for
                            ' both. Lotação, cargo and escala compare the trimmed first 17, 8 and
                            ' 10 characters. Supervisor and horário compare the trimmed last 10
                            ' and 8 characters. Every entry that matches is selected.
                            If Val(Microsoft.VisualBasic.Left(lstFilial.List(i), 4)) = Val(Microsoft.VisualBasic.Left(.ConteudoFiltro, 4)) Then
                                lstFilial.Selected(i) = True
                            End If
                        Next
                    ElseIf .CampoFiltro = "lstLotacao" Then
                        For i = 0 To lstLotacao.ListCount - 1
                            If Trim(Microsoft.VisualBasic.Left(lstLotacao.List(i), 17)) = Trim(Microsoft.VisualBasic.Left(.ConteudoFiltro, 17)) Then
                                lstLotacao.Selected(i) = True
                            End If
                        Next
                    ElseIf .CampoFiltro = "LstCargo" Then
                        For i = 0 To LstCargo.ListCount - 1
                            If Trim(Microsoft.VisualBasic.Left(LstCargo.List(i), 8)) = Trim(Microsoft.VisualBasic.Left(.ConteudoFiltro, 8)) Then
                                LstCargo.Selected(i) = True
                            End If
                        Next
                    ElseIf .CampoFiltro = "LstEscala" Then
                        For i = 0 To LstEscala.ListCount - 1
                            If Trim(Microsoft.VisualBasic.Left(LstEscala.List(i), 10)) = Trim(Microsoft.VisualBasic.Left(.ConteudoFiltro, 10)) Then
                                LstEscala.Selected(i) = True
                            End If
                        Next
                    ElseIf .CampoFiltro = "LstSuperv" Then
                        For i = 0 To LstSuperv.ListCount - 1
                            If Trim(Microsoft.VisualBasic.Right(LstSuperv.List(i), 10)) = Trim(Microsoft.VisualBasic.Right(.ConteudoFiltro, 10)) Then
                                LstSuperv.Selected(i) = True
                            End If
                        Next
                    ElseIf .CampoFiltro = "LstHorario" Then
                        For i = 0 To LstHorario.ListCount - 1
                            If Trim(Microsoft.VisualBasic.Right(LstHorario.List(i), 8)) = Trim(Microsoft.VisualBasic.Right(.ConteudoFiltro, 8)) Then
                                LstHorario.Selected(i) = True
                            End If
                        Next
                    ElseIf .CampoFiltro = "Check1" Then
                        ' Val turns the stored text back into the numeric check-box value.
                        Check1.Value = Val(.ConteudoFiltro)
                    ElseIf .CampoFiltro = "chkDesabilitadas" Then
                        chkDesabilitadas.Value = Val(.ConteudoFiltro)
                    End If
                    .LeProximo()
                End While
            End With
        End If
    End Sub
    Private Sub cmdSalva_Click() Handles cmdSalva.Click
        ' Clears the loaded query fields before the save panel opens.
        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""


        ' The main frames stay disabled while the panel is open. The SAI branch of CRTBAR2_Clicado
        ' enables them again.
        Me.FrameProcessamento.Enabled = False
        Me.frmConsulta.Enabled = False

        Me.FrameSalvaCons.Visible = True
        Me.FrameSalvaCons.Top = 3160
        Me.FrameSalvaCons.Left = 2020
        Me.CRTBAR2.CR_SetBarra("122220")

        sMontaGrid()
    End Sub

    Private Sub cmdInicializa_Click() Handles cmdInicializa.Click
        TxCodConsulta.Text = ""
        TxNomeConsulta.Text = ""

        ' Clears all filters and collaborator marks, then rebuilds the collaborator list through
        ' sListaColabs.
        pLimpaTela()
        sListaColabs()
    End Sub

    ''' <summary>
    ''' A click on this or any filter list handled below clears the collaborator marks, so marks
    ''' made under earlier filter choices do not remain.
    ''' </summary>
    Private Sub lstFilial_Click() Handles lstFilial.Click
        Call sLimpaColabs()
    End Sub
    Private Sub LstHorario_Click() Handles LstHorario.Click
        Call sLimpaColabs()
    End Sub
    Private Sub lstLotacao_Click() Handles lstLotacao.Click
        Call sLimpaColabs()
    End Sub
    Private Sub LstCargo_Click() Handles LstCargo.Click
        Call sLimpaColabs()
    End Sub
    Private Sub LstEscala_Click() Handles LstEscala.Click
        Call sLimpaColabs()
    End Sub
    Private Sub LstSuperv_Click() Handles LstSuperv.Click
        Call sLimpaColabs()
    End Sub

End Class
