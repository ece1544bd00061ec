' Runs the MDI form's periodic lock and file-import work and routes toolbar clicks. Timer1
' measures the seconds since the last keyboard or mouse input in the session and locks the module
' when the time-restriction check or the inactivity limit trips. On a later tick it asks for a
' login and unlocks. The flag I_ModBloqInatRestAcesso and the second count I_TempoAnterior carry
' that state between ticks. Timer2 counts its own ticks and, once past the configured interval,
' imports each .txt file in the update directory and moves it to a Processados or Inconsistentes
' subfolder.
Option Strict Off
Option Explicit On
Partial Friend Class MDIPonto
	Inherits VBLibrary.VB6MdiForm

	Private Sub Timer1_Timer() Handles Timer1.Timer

		Dim lii As LASTINPUTINFO
		Dim ISegLastInput As Integer
		Dim oForm As VBLibrary.VB6Form

		' GetLastInputInfo requires cbSize to hold the structure size before the call.
		lii.cbSize = VBLibrary.VB6Methods.Len6(lii)
		Call GetLastInputInfo(lii)
		' Both values are milliseconds. For example, 1000000 minus 399400 is 600600 ms, which
		' rounds to 601 seconds; with I_TempoMaxInatividade at 10 this meets the 600-second limit
		' below.
		ISegLastInput = Math.Round((GetTickCount - lii.dwTime) / 1000)

		'Verifica se o módulo deve ser bloqueado
		If Not I_ModBloqInatRestAcesso Then

			' Taken on every unlocked tick, so at the moment of locking it holds the idle seconds
			' that serve as the baseline for the check after the lock block.
			I_TempoAnterior = ISegLastInput

			' The restricted-hours check runs only when I_RestricaoHorario is 1 and the user level
			' is not 0; otherwise only the inactivity limit applies, and a limit of 0 disables it.
			If ((I_RestricaoHorario = 1) And (HSIS.UsrNivel <> 0)) Then
				If oModObj.CR_f77VerificaRestrHorario(HSIS.UsrNome, I_ProcGeracaoAtivo) Then
					oAudit.CR_Registra("Módulo bloqueado por entrada em horário restrito")
				ElseIf (I_TempoMaxInatividade > 0) Then
					'entra se o tempo de inatividade exceder o tempo definido
					If ISegLastInput >= (I_TempoMaxInatividade * 60) Then
						'registra a ocorrência no audit
						oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")
					Else
						GoTo Final
					End If
				Else
					GoTo Final
				End If
			ElseIf (I_TempoMaxInatividade > 0) Then
				'entra se o tempo de inatividade exceder o tempo definido
				If ISegLastInput >= (I_TempoMaxInatividade * 60) Then
					'registra a ocorrência no audit
					oAudit.CR_Registra("Módulo bloqueado por limite do tempo de inatividade")
				Else
					GoTo Final
				End If
			Else
				GoTo Final
			End If

			'configura e inicializa o timer do mdi
			FMDI.Timer1.Interval = 1000

			'configura o bloqueio do módulo
			I_ModBloqInatRestAcesso = True

			Call sSetStatus(0)

			FMDI.mnuArqOpc(0).Enabled = False 'opcao incluir
			FMDI.mnuArqOpc(2).Enabled = False 'opcao excluir
			FMDI.mnuArqOpc(3).Enabled = False 'opcao gravar
			FMDI.mnuArqOpc(4).Enabled = False 'opcao imprimir
			FMDI.mnuArqOpc(6).Enabled = False 'opcao reiniciar

			'desabilita todas as janelas abertas
			picSelEmp.Visible = False
			Toolbar.Buttons("EMPRESA").Enabled = False
			stBar.Panels(4).Text = "BLOQUEADO"
			' Every visible form except the MDI itself is disabled; the loop after login
			' re-enables them.
			For Each oForm In Forms6
				If oForm.Visible And oForm.Name <> Name Then
					oForm.Enabled = False
				End If
			Next

		End If

		' While a generation process is active, the login is skipped until new input makes the
		' idle seconds drop below the baseline. Without an active process, the login prompt
		' follows on the same tick as the lock.
		If (I_ProcGeracaoAtivo > 0) And (ISegLastInput >= I_TempoAnterior) Then GoTo Final

		'verifica a senha de login
		Dim oPerfil As CRLgnMgr80.CRPerfil = oLogin.CR_LoginInternoFlexivel(HSIS.UsrNome)
		' A missing profile or an empty user ID leaves the module locked, and the prompt returns
		' on the next tick.
		If oPerfil Is Nothing Then GoTo Final
		If oPerfil.CR_UserID = "" Then GoTo Final

		HSIS.UsrNivel = oPerfil.CR_UserNivel
		HSIS.UsrNome = oPerfil.CR_UserID
		HSIS.UsrNomeNivel = oPerfil.CR_UserNomeNivel
		HSIS.UsrPrivilegioNivel = oPerfil.CR_UserPrivilegioNivel

		'Muda o indicador de usuário no audit.
		oAudit.CR_aUserID = UCase(HSIS.UsrNome)

		'Inicia bloco de verificações de acesso de usuário.
		Call sSetStatus(-1)

		' A failed access check only resets the status; the unlock below still proceeds.
		If L_fVerificaAcesso() = False Then
			Call sSetStatus(0)
		End If

		FMDI.mnuArqOpc(0).Enabled = True 'opcao incluir
		FMDI.mnuArqOpc(3).Enabled = True 'opcao gravar
		FMDI.mnuArqOpc(2).Enabled = True 'opcao excluir
		FMDI.mnuArqOpc(4).Enabled = True 'opcao imprimir
		FMDI.mnuArqOpc(6).Enabled = True 'opcao reiniciar

		'Habilita as janelas dependentes
		stBar.Panels(4).Text = "ATIVO"
		' Every disabled form is enabled here, not only the forms disabled at lock time.
		For Each oForm In Forms6
			If oForm.Enabled = False Then
				oForm.Enabled = True
			End If
		Next

		I_ModBloqInatRestAcesso = False

		'configura timer do mdi
		FMDI.Timer1.Interval = 1000

		I_TempoAnterior = ISegLastInput

		oAudit.CR_Registra("Módulo desbloqueado")

Final:
	End Sub


	Private Sub Timer2_Timer() Handles Timer2.Timer

		Dim sPath, sPathBackup, sPathInconsistente As String

		Dim i As Object

		Dim iCont As Short

		' iTempo counts ticks and keeps growing while CalcEmExecucao is true, so an import starts
		' on the first free tick after the interval passes.
		If Not CalcEmExecucao And iTempo > oRegParam.TempoAtualizacao Then

			' Appending "" turns an unset value into an empty string.
			sPath = oRegParam.DiretorioAtualizacao & ""

			If Trim(sPath) <> "" Then

				' The backslash is also added to the setting itself, because the loop rebuilds
				' every path from it.
				If VBLibrary.VB6VariantMethods.Right6(sPath, 1) <> "\" Then
					sPath = sPath & "\"
					oRegParam.DiretorioAtualizacao &= "\"
				End If

				' The counter is reset only when a directory is set; with a blank directory the
				' check repeats on every tick.
				iTempo = 0
				sArquivo = ""

				' Each Dir6 call with a pattern restarts the search, so every call in one pass
				' names the same first file. The loop ends once Kill has removed every .txt file.
				Do While VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive) <> ""

					'Caminho do diretorio que contem o arquivo
					sPath = oRegParam.DiretorioAtualizacao
					sPathBackup = oRegParam.DiretorioAtualizacao & "Processados"
					sPathInconsistente = oRegParam.DiretorioAtualizacao & "Inconsistentes"

					If VBLibrary.VB6Methods.Dir6(sPathBackup, vbDirectory) = "" Then MkDir(sPathBackup)
					If VBLibrary.VB6Methods.Dir6(sPathInconsistente, vbDirectory) = "" Then MkDir(sPathInconsistente)

					'Caminho do primeiro arquivo texto com seu path completo
					If (fImporta(sPath & VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive))) Then
						FileCopy(sPath & VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive), sPathBackup & "" & "\" & VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive))
						' iCont rises twice per pass, so the outer loop runs 5000 times over 32000
						' empty inner steps, a CPU-bound pause between the copy and the delete.
						For iCont = 1 To 10000
							For i = 1 To 32000
							Next i
							iCont = iCont + 1
						Next iCont
						Kill(sPath & VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive))
					Else
						FileCopy(sPath & VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive), sPathInconsistente & "" & "\" & VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive))
						For iCont = 1 To 10000
							For i = 1 To 32000
							Next i
							iCont = iCont + 1
						Next iCont
						Kill(sPath & VBLibrary.VB6Methods.Dir6(oRegParam.DiretorioAtualizacao & "*.txt", vbArchive))
					End If

				Loop 'Enquanto existir arquivo txt no diretório

			End If

		Else
			iTempo += 1
		End If

	End Sub

	Private Sub Toolbar_ButtonClick(ByVal Button As VBLibrary.VB6Button) Handles Toolbar.ButtonClick

		' Most keys reuse the menu handlers with the index of the matching menu option.
		Select Case Button.Key

			Case "SAI"
				Call mnuArqOpc_Click(6)

			Case "EMPRESA"
				Call mnuArqOpc_Click(0)

			Case "CALENDAR"
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
				I_dArgRet = oCalend.CR_GetData("")
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

			Case "CALC"
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
				' The calculator is launched only when CR_f76Executando reports it is not already
				' running.
				If Not CR_f76Executando("Calculadora") Then
					Shell("calc.exe", AppWinStyle.NormalFocus)
				End If
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

			Case "AJUDA"
				Call mnuAjuOpc_Click(0)

			Case "PESSOA"
				Call mnuCadOpc_Click(0)

			Case "GRPHORARIO"
				Call mnuCadOpc_Click(1)

			Case "HORARIO"
				Call mnuCadOpc_Click(2)

			Case "JORNADA"
				Call mnuCadOpc_Click(3)

			Case "CRACHA"
				Call mnuCadOpc_Click(5)

			Case "DISPOSITIVO"
				Call mnuCadOpc_Click(9)

			Case "OCORRENCIA"
				Call mnuCadOpc_Click(10)

			Case "PARAMETRO"
				Call mnuOperOpc_Click(8)

			Case "ESCALA"
				Call mnuOperEscOpc_Click(1)

			Case "IMPORTAAFD"
				Call mnuOperOpc_Click(0)

			Case "PROCESSA"
				Call mnuOperOpc_Click(2)

			Case "LISTAPURA"
				Call mnuOperProcOpc_Click(0)

			Case "CPONTO"
				Call mnuOperOpc_Click(7)

			Case "COMPET"
				Call mnuOperOpc_Click(16)

			Case "CALCTMP"
				F77CalculadoraNew.Show()

			Case "GRAVATELA"
				sAbreGravador()

		End Select

	End Sub
End Class
