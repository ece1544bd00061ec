' Lets a user shift a punch time one slot at a time along a row of entry fields (txE1 to txE6) and
' exit fields (txS1 to txS6), and applies each shift to the stored punch records. Each arrow
' handler runs only when the user has the change privilege. It copies the time into the
' neighbouring field, clears the source field and then looks up the stored record for that time,
' first on the shown date and then on the following day, and rewrites it as an entry with the new
' slot number. Each handler then calls HabilitaSetas to refresh the buttons. The file also handles
' the person selector's answer, which loads oPessoa and may start a search, its errors, and the
' toolbar's exit and print keys.
Imports CRLib80
Imports CRSegMgr80
Imports VBLibrary

Partial Friend Class f77ImgCartaoPonto
	Inherits VBLibrary.VB6Form
	
    ''' <summary>
    ''' Recomputes every arrow button from the current field texts, so it gives the same result
    ''' however often it is called. A button is enabled only when its source field holds a time (not
    ''' "0000") and the field it would move into is "0000". For example, with txE2 = "0800" and txS1
    ''' = "0000", cmdSetaE2E is enabled, while cmdSetaE2D also needs txS2 = "0000".
    ''' </summary>
    Public Sub HabilitaSetasNew()

        ' Most fields have two buttons, one toward the field before and one toward the field
        ' after. txE1 has no field before it and txS6 none after it, so each of them gets only one
        ' button.
        cmdSetaE1D.Enabled = CRBiblioteca.GetTextBoxValue(txE1) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS1) = "0000"
        cmdSetaS1D.Enabled = CRBiblioteca.GetTextBoxValue(txS1) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE2) = "0000"
        cmdSetaS1E.Enabled = CRBiblioteca.GetTextBoxValue(txS1) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE1) = "0000"
        cmdSetaE2E.Enabled = CRBiblioteca.GetTextBoxValue(txE2) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS1) = "0000"
        cmdSetaE2D.Enabled = CRBiblioteca.GetTextBoxValue(txE2) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS2) = "0000"
        cmdSetaS2E.Enabled = CRBiblioteca.GetTextBoxValue(txS2) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE2) = "0000"
        cmdSetaS2D.Enabled = CRBiblioteca.GetTextBoxValue(txS2) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE3) = "0000"
        cmdSetaE3E.Enabled = CRBiblioteca.GetTextBoxValue(txE3) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS2) = "0000"
        cmdSetaE3D.Enabled = CRBiblioteca.GetTextBoxValue(txE3) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS3) = "0000"
        cmdSetaS3E.Enabled = CRBiblioteca.GetTextBoxValue(txS3) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE3) = "0000"
        cmdSetaS3D.Enabled = CRBiblioteca.GetTextBoxValue(txS3) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE4) = "0000"
        cmdSetaE4E.Enabled = CRBiblioteca.GetTextBoxValue(txE4) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS3) = "0000"
        cmdSetaE4D.Enabled = CRBiblioteca.GetTextBoxValue(txE4) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS4) = "0000"
        cmdSetaS4E.Enabled = CRBiblioteca.GetTextBoxValue(txS4) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE4) = "0000"
        cmdSetaS4D.Enabled = CRBiblioteca.GetTextBoxValue(txS4) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE5) = "0000"
        cmdSetaE5E.Enabled = CRBiblioteca.GetTextBoxValue(txE5) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS4) = "0000"
        cmdSetaE5D.Enabled = CRBiblioteca.GetTextBoxValue(txE5) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS5) = "0000"
        cmdSetaS5E.Enabled = CRBiblioteca.GetTextBoxValue(txS5) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE5) = "0000"
        cmdSetaS5D.Enabled = CRBiblioteca.GetTextBoxValue(txS5) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE6) = "0000"
        cmdSetaE6E.Enabled = CRBiblioteca.GetTextBoxValue(txE6) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS5) = "0000"
        cmdSetaE6D.Enabled = CRBiblioteca.GetTextBoxValue(txE6) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txS6) = "0000"
        cmdSetaS6E.Enabled = CRBiblioteca.GetTextBoxValue(txS6) <> "0000" AndAlso CRBiblioteca.GetTextBoxValue(txE6) = "0000"

    End Sub
    ''' <summary>
    ''' Reprocesses the day in oDia before reloading occurrences, so the reload reads the
    ''' reprocessed data. It has no Handles clause, so it runs only when called directly.
    ''' </summary>
    Private Sub Command1_Click()
        sReprocessa(oDia)
        sCarregaOcorrencias()
    End Sub
    ''' <summary>
    ''' Moves the txS4 time forward into txE5. Without the change privilege, nothing in this handler
    ''' runs.
    ''' </summary>
    Private Sub cmdSetaS4D_Click() Handles cmdSetaS4D.Click
        If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.CR_PRIV_ALTERAR, 0) Then
            txE5.Text = CRBiblioteca.GetTextBoxValue(txS4)
            ' Clears txS4 to a zero time, so the arrow checks treat that slot as empty.
            txS4.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
            ' Once a real time has landed in txE5, the field is locked against manual editing.
            If CRBiblioteca.GetTextBoxValue(txE5) <> "0000" Then
                txE5.Enabled = False
            End If
            cmdSetaE5E.Enabled = True
            ' The onward move from txE5 is allowed only as far as isHabilitado reports for txS5.
            cmdSetaE5D.Enabled = isHabilitado(txS5)
            txS4.Enabled = True
            ' txS4 is now empty, so both of its arrows are turned off.
            cmdSetaS4E.Enabled = False
            cmdSetaS4D.Enabled = False

            'reposicionar a marcacao
            'se a marcacao de bate-volta ja existir reposiciona
            'em caso de batida em dia de folga, ausencia, feriado, o ponto do dia anterior pode ter sido alterado
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE5)).Count = 0 Then
                ' Reached only when no record with this time exists on the shown date. If exactly
                ' one exists on the following day, that record is rewritten as entry 5; zero or
                ' several matches there leave every record unchanged.
                If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE5)).Count = 1 Then
                    oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE5), "E", 5)
                End If
            Else
                'pode haver caso onde nao existe marcacao no dia 
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE5), "E", 5)
            End If

            ' HabilitaSetas, not HabilitaSetasNew, refreshes the buttons once the record has been
            ' updated.
            HabilitaSetas()
        End If
    End Sub

    ''' <summary>
    ''' Moves the txS4 time back into txE4 and rewrites the record as entry 4. It re-enables
    ''' cmdSetaE4D and leaves cmdSetaE4E to HabilitaSetas.
    ''' </summary>
    Private Sub cmdSetaS4E_Click() Handles cmdSetaS4E.Click
        If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.CR_PRIV_ALTERAR, 0) Then
            txE4.Text = CRBiblioteca.GetTextBoxValue(txS4)
            txS4.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
            If CRBiblioteca.GetTextBoxValue(txE4) <> "0000" Then
                txE4.Enabled = False
            End If
            cmdSetaE4D.Enabled = True
            txS4.Enabled = True
            cmdSetaS4E.Enabled = False
            cmdSetaS4D.Enabled = False

            'reposicionar a marcacao
            'se a marcacao de bate-volta ja existir reposiciona
            'em caso de batida em dia de folga, ausencia, feriado, o ponto do dia anterior pode ter sido alterado
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE4)).Count = 0 Then
                If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE4)).Count = 1 Then
                    oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE4), "E", 4)
                End If
            Else
                'pode haver caso onde nao existe marcacao no dia 
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE4), "E", 4)
            End If

            HabilitaSetas()
        End If
    End Sub
	''' <summary>
	''' Moves the txS5 time into txE6, the last entry field, and rewrites the record as entry 6.
	''' </summary>
	Private Sub cmdSetaS5D_Click() Handles cmdSetaS5D.Click
		If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.CR_PRIV_ALTERAR, 0) Then
			txE6.Text = CRBiblioteca.GetTextBoxValue(txS5)
			txS5.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
			If CRBiblioteca.GetTextBoxValue(txE6) <> "0000" Then
				txE6.Enabled = False
			End If
            cmdSetaE6E.Enabled = True
            cmdSetaE6D.Enabled = isHabilitado(txS6)
			txS5.Enabled = True
            cmdSetaS5E.Enabled = False
            cmdSetaS5D.Enabled = False

            ' Example: if txE6 holds 2300 and no 23:00 record exists on the shown date but one
            ' does on the next day, that next-day record is the one relabelled as entry 6.
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE6)).Count = 0 Then
                If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE6)).Count = 1 Then
                    oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE6), "E", 6)
                End If
            Else
                'pode haver caso onde nao existe marcacao no dia 
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE6), "E", 6)
            End If

            Call HabilitaSetas()
		End If
	End Sub
	''' <summary>
	''' Moves the txS5 time back into txE5. The backward arrow of E5 follows isHabilitado(txS4)
	''' because txS4 is the field it would move into.
	''' </summary>
	Private Sub cmdSetaS5E_Click() Handles cmdSetaS5E.Click
		If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.CR_PRIV_ALTERAR, 0) Then
			txE5.Text = CRBiblioteca.GetTextBoxValue(txS5)
			txS5.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
			If CRBiblioteca.GetTextBoxValue(txE5) <> "0000" Then
				txE5.Enabled = False
			End If
            cmdSetaE5D.Enabled = True
            cmdSetaE5E.Enabled = isHabilitado(txS4)
			txS5.Enabled = True
            cmdSetaS5E.Enabled = False
            cmdSetaS5D.Enabled = False

            'reposicionar a marcacao
            'se a marcacao de bate-volta ja existir reposiciona
            'em caso de batida em dia de folga, ausencia, feriado, o ponto do dia anterior pode ter sido alterado
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE5)).Count = 0 Then
                If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE5)).Count = 1 Then
                    oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE5), "E", 5)
                End If
            Else
                'pode haver caso onde nao existe marcacao no dia 
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE5), "E", 5)
            End If

            Call HabilitaSetas()
        End If
    End Sub
    ''' <summary>
    ''' txS6 has no field after it, so it has only this backward move. The handler clears txS6,
    ''' re-enables the forward arrow of txE6 and rewrites the record as entry 6.
    ''' </summary>
    Private Sub cmdSetaS6E_Click() Handles cmdSetaS6E.Click
        If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.CR_PRIV_ALTERAR, 0) Then
            txE6.Text = CRBiblioteca.GetTextBoxValue(txS6)
            txS6.Text = VB6Methods.Format6("0000", "0#:0#", 0, 0)
            If CRBiblioteca.GetTextBoxValue(txE6) <> "0000" Then
                txE6.Enabled = False
            End If
            cmdSetaE6D.Enabled = True
            cmdSetaE6E.Enabled = isHabilitado(txS5)
            txS6.Enabled = True
            cmdSetaS6E.Enabled = False

            'reposicionar a marcacao
            'se a marcacao de bate-volta ja existir reposiciona
            'em caso de batida em dia de folga, ausencia, feriado, o ponto do dia anterior pode ter sido alterado
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE6)).Count = 0 Then
                If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE6)).Count = 1 Then
                    oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VB6VariantMethods.DateAdd6("d", 1, lblData.Caption), CRBiblioteca.GetTextBoxValue(txE6), "E", 6)
                End If
            Else
                'pode haver caso onde nao existe marcacao no dia
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE6), "E", 6)
            End If
            Call HabilitaSetas()
        End If
    End Sub
    ''' <summary>
    ''' Passes the selector's error code, text, location and type unchanged to the shared error
    ''' display.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Call oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    ''' <summary>
    ''' On success, loads the selected person and fills in the badge, the marking-type label and the
    ''' menu caption. On failure, it disables the tab, clears the journey display and sets oPessoa
    ''' to Nothing, so later code that reads oPessoa sees no person.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        If Status Then
            oPessoa = oCadPes.BuscaPessoa(CRMATR1.CR_oCodPessoa)
            If IsNothing(oPessoa) = False Then
                txCracha.Text = oPessoa.Cracha
                ' Any marking type other than Fixa is shown as flexible.
                If oPessoa.TipoMarcacao = TIPOMARCACOES.Fixa Then
                    lblTipoMarcacao.Caption = "Marcação: Fixa"
                Else
                    lblTipoMarcacao.Caption = "Marcação: Flexível"
                End If
                ' Uses And rather than AndAlso, so both conditions are evaluated. The search runs
                ' only when a competence is filled in and the form is not still loading.
                If CRBiblioteca.GetTextBoxValue(txCompetencia) <> "" And Not fLoading Then
                    cmdBusca_Click()
                End If
                ' Checks oPessoa again, since cmdBusca_Click may have run in between.
                If IsNothing(oPessoa) = False Then
                    ' A TipoHorario of 0 gives the schedule caption; any other value gives the
                    ' scale caption.
                    If oPessoa.TipoHorario = 0 Then
                        mnuHorarioAlt_000.Text = "&Altera Horário"
                    Else
                        mnuHorarioAlt_000.Text = "&Altera Escala"
                    End If
                End If
            End If
        Else
            SSTab1.Enabled = False
            sLimpaJornada()
            oPessoa = Nothing
        End If
    End Sub
	''' <summary>
	''' Handles toolbar keys under an error trap. The trap shows the error and resumes at Sair,
	''' which restores the arrow cursor.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro
		
		' Any key other than these two falls straight through to the cursor reset.
		Select Case Button.Key
			Case "SAI"
				' Exits right after unloading, which skips the cursor reset.
				Call VB6Methods.Unload6(Me)
				Exit Sub
			Case "IMPRIME"
				' Without the print privilege the handler returns before the cursor reset. With
				' it, the handler only pumps pending events and then resets the cursor.
				If CR_f76ChecaUsrPriv(sUsrPrivInd, crEnumPrivilegios.CR_PRIV_IMPRIMIR, 0) = False Then
					Exit Sub
				End If
				Call VB6Methods.DoEvents6()
		End Select
Sair:
		Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
		Exit Sub
Trata_Erro:
		Call CR_s77ExibeMsg(Err, "Operação")
		Resume Sair
	End Sub
End Class
