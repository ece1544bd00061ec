' Maintains work schedules by competence (year and month) for the logged-in company. A grid lists
' the schedules, a second tab edits a schedule's description, and the toolbar handler routes save,
' delete, select and cancel. Exibe sets up the toolbar and grid and shows the form, and every
' activation reloads the grid through sCarregaGrade. Grid clicks copy the chosen row into the edit
' fields, which sCarregaObjeto and the detail forms then read. cmdImporta reads a
' semicolon-separated text file in up to three passes: a validation pass that writes a log, an
' optional purge of the affected schedules, then insertion of schedule headers, dated entries and
' per-person details.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Management


Partial Friend Class f77CadEscalaNew2
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Loaded by company, competence and optional code; its Escalas collection fills the grid and
	''' its first item fills the edit tab.
	''' </summary>
	Private oCadEscala As New o77CadEscalaNew
    ''' <summary>
    ''' Shared current schedule. The For Each in sCarregaGrade leaves it pointing at the last listed
    ''' schedule, sCarregaObjeto replaces it with the loaded one, SALVA writes into it, and SELECT
    ''' raises Selecao with it.
    ''' </summary>
    Private oEscala As New o77EscalaNew

    ''' <summary>
    ''' Detail writer used by import and delete; its CodEmpresa is set before each Inclui or
    ''' LimpaEscalaAtual call.
    ''' </summary>
    Private oCadEscDet As New o77CadEscDetalheNew
    ''' <summary>
    ''' A single buffer reused for every detail row; each caller overwrites the fields it needs
    ''' before handing it to oCadEscDet.
    ''' </summary>
    Private oEscDet As New o77EscDetalheNew

    Private oPeriodo As New o77Periodo
	Private oCadPes As New o77CadPessoa
	''' <summary>
	''' Created fresh for each import; it collects one log line per validation problem and is
	''' displayed only when validation failed.
	''' </summary>
	Private oResumo As CRResMgr80.CRGerenciadorResumos
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	''' <summary>
	''' Filled in Form_Load and passed to every privilege check in the toolbar handler.
	''' </summary>
	Private sUsrPrivInd As String = ""
	
	''' <summary>
	''' True while code fills the controls, so the Change handlers leave the toolbar state alone
	''' during programmatic updates.
	''' </summary>
	Private fLoading As Boolean
	Private fInclusao As Boolean
	Private fModoExibe As Boolean
	''' <summary>
	''' Stored by Exibe and set to -1 when a double-click lands on an empty grid row.
	''' </summary>
	Private iCodigo As Short
	
	Private sHNGrupo As String = ""
	Private fJornada As Boolean
	Private sDescJornada As String = ""
	''' <summary>
	''' Raised by the SELECT toolbar case just before the form unloads, carrying the current
	''' oEscala.
	''' </summary>
	Public Event Selecao(ByVal oEscala As o77EscalaNew)

	''' <summary>
	''' Used only by the badge-based import, to record a history entry when a person is switched to
	''' schedule-based hours.
	''' </summary>
	Private oHist As New o77HistoricoHorario
	Private oCadHist As New o77CadHistoricoHorario

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		opTipoImp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTipoImp_001, opTipoImp_000})
		MyBase.ObjectIsInitializing = False
	End Sub

	Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
		CRTBAR1.CR_MostraTitulo(Mostra)
	End Sub
	
	''' <summary>
	''' ModoSelecao enables the toolbar's selection button and is kept in fModoExibe. The header
	''' captions and widths set below are overwritten by sCarregaGrade, which is called right after.
	''' Show(0) opens the form modeless.
	''' </summary>
	Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_PermiteSelecao = ModoSelecao
		CRTBAR1.CR_SetBarra("1222220")
		fModoExibe = ModoSelecao
		iCodigo = pCodigo
		
		With grGrid
			.Cols = 3
			.Row = 0
			.Col = 0
			.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
			.ColWidth(0) = 950
			.Text = "Compet"
			
			.Col = 1
			.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
			.ColWidth(1) = 1950
			.Text = " Código"
			.Col = 2
			.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
			.ColWidth(2) = 3000
			.Text = " Nome"
		End With
		sCarregaGrade()
		
		Me.Show(0, Nothing)
	End Sub
	
	Private Sub cmdArqOrigem_Click() Handles cmdArqOrigem.Click
		On Error GoTo ExibeErr
		
		With CR77LibConfig.oCmdDialog
			' With CancelError on, pressing Cancel raises error 32755 instead of returning an
			' empty name. That error is ignored below, so cancelling leaves lblArquivo unchanged.
			.CancelError = True 'gera erro qdo cancela
			.DialogTitle = "Arquivo importação das escalas"
			.Filter = "Texto (*.txt)|*.txt"
			.ShowOpen()
			' The full path shown here is what cmdImporta opens. While it is empty, the import
			' refuses to run.
			lblArquivo.Caption = .FileName
			Dim sArquivo As String = .FileTitle
		End With
		Exit Sub
		
ExibeErr: 
		If Err.Number <> 32755 Then ' 32755 = Cancelar do ShowOpen
			CR77Lib.CR_s77ExibeMsg(Err, "Importação")
		End If
	End Sub
	
	Private Sub cmdBusca_Click() Handles cmdBusca.Click
		' Reloads the grid for the competence typed in mskCompet.
		sCarregaGrade()
		CRTBAR1.CR_SetBarra("2222110")
	End Sub


    Private Sub cmdEscala_Click() Handles cmdEscala.Click
        ' Passes the edit tab's competence, description, period dates and code to the detail form.
        ' The empty badge is passed without a person filter.
        VBLibrary.VB6Methods.Load6(My.Forms.f77CadEscDetalheNew)
        My.Forms.f77CadEscDetalheNew.Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
        My.Forms.f77CadEscDetalheNew.Descricao = txDescricao.Text
        My.Forms.f77CadEscDetalheNew.DataInicio = lblDataInicio.Caption
        My.Forms.f77CadEscDetalheNew.DataTermino = lblDataTermino.Caption
        My.Forms.f77CadEscDetalheNew.CodEscala = txCodigo.Text
        My.Forms.f77CadEscDetalheNew.Cracha = ""
        My.Forms.f77CadEscDetalheNew.Exibe()
    End Sub

    ''' <summary>
    ''' Runs in up to three passes over the same file. The first validates every line and counts
    ''' them, and stops with a log if anything is wrong. The second runs only when chkLimpa is
    ''' checked and purges existing data for each line's schedule. The third inserts the data. The
    ''' first option button expects 6 fields per line and applies each line to every active person
    ''' on that schedule. The second expects a seventh field, the badge, and applies the line to
    ''' that person only.
    ''' </summary>
    Private Sub cmdImporta_Click() Handles cmdImporta.Click
        On Error GoTo ExibeErr

        Dim oEstrutura As o77PessoaPto
        Dim iFile As Short
        Dim Cont As Single
        Dim sParts() As String
        Dim sCracha As String = ""
        Dim oADORec As ADODB.Recordset
        Dim sSQL As String = ""

        If lblArquivo.Caption = "" Then
            VBLibrary.VB6Methods.MsgBox6("Informe o arquivo a ser importado", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        ' Each pass reopens the file with a new handle, so every pass reads from the first line.
        iFile = VBLibrary.VB6FileMethods.FreeFile6(0)
        VBLibrary.VB6FileMethods.FileOpen6(iFile, lblArquivo.Caption, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        oResumo = New CRResMgr80.CRGerenciadorResumos

        With oResumo
            .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpEscalaLog_" & VBLibrary.VB6Methods.Format6(Today, "DDMMYYYY", 0, 0)
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.crResNomeMMDDYYYY
            .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
        End With

        Dim iCont As Integer = 0, i As Integer = 0
        Dim bErro As Boolean = False

        ' Validation pass. Nothing is written to the database here; only the log and bErro change.
        Do While Not VBLibrary.VB6FileMethods.EOF6(iFile)
            iCont = iCont + 1
            i = i + 1
            If i > 100 Then
                i = 0
            End If
            Dim sReg As String = VBLibrary.VB6FileMethods.FileLineInput6(iFile)
            CR77Lib.oProgresso.CR_SetProgresso("Contagem/Validação de Registros", CShort(i * 1))
            sParts = VBLibrary.VB6Methods.Split6(sReg, ";", -1, CompareMethod.Binary)
            ' UBound counts from zero: a 6-field line such as "E1;ESC1;202403;01/03/2024;H1;Desc"
            ' gives 5. Continue Do skips the remaining checks, so no field index past the array is
            ' read.
            If (CBool(opTipoImp(0).Value)) Then
                If (VBLibrary.VB6ArrayMethods.UBound6(sParts, 1) <> 5) Then
                    oResumo.CR_GravaTexto("Layout incorreto linha " & iCont)
                    bErro = True
                    Continue Do
                End If
            Else
                If (VBLibrary.VB6ArrayMethods.UBound6(sParts, 1) <> 6) Then
                    oResumo.CR_GravaTexto("Layout incorreto linha " & iCont)
                    bErro = True
                    Continue Do
                End If
            End If

            '*** Check do Codigo da Empresa
            sSQL = "select * from empresa where  empCodEmpresa = '" & Replace(Trim(sParts(0)), "'", "''") & "'"
            oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)
            ' Each check only logs and sets bErro, so one line can produce several log entries and
            ' every bad line in the file is reported.
            If (oADORec.EOF) Then
                oResumo.CR_GravaTexto("Cod Empresa inválido linha " & iCont)
                bErro = True
            End If
            oADORec.Close()

            If (Trim(sParts(1)) = "") Then
                oResumo.CR_GravaTexto("Cod Escala não informado linha " & iCont)
                bErro = True
            End If
            If (VBLibrary.VB6Methods.Len6(Trim(sParts(1))) > 10) Then
                oResumo.CR_GravaTexto("Cod Escala maior que o permitido linha " & iCont)
                bErro = True
            End If
            ' The competence is read as yyyymm and turned into a first-of-month date, so 202403
            ' becomes "01/03/2024". A month such as 13 makes the date invalid.
            If Not VB.IsNumeric(Trim(sParts(2))) OrElse Not (VBLibrary.VB6Methods.IsDate6("01/" & VB.Right(Trim(sParts(2)), 2) & "/" & VB.Left(Trim(sParts(2)), 4))) Then
                oResumo.CR_GravaTexto("Competência inválida linha " & iCont)
                bErro = True
            End If
            If Not (VBLibrary.VB6Methods.IsDate6(Trim(sParts(3)))) Then
                oResumo.CR_GravaTexto("Data inválida linha " & iCont)
                bErro = True
            End If

            ' The horario must exist in both tables, be enabled (Habilitado 0 or null) and have
            ' TipoCiclo 0.
            sSQL = "select RGL_HORARIO.CodHorario"
            sSQL = sSQL & " from RGL_HORARIO, CPA_HORARIO "
            sSQL = sSQL & " where RGL_HORARIO.CodHorario = CPA_HORARIO.CodHorario"
            sSQL = sSQL & " and RGL_HORARIO.CodHorario = '" & Replace(Trim(sParts(4)), "'", "''") & "'"
            sSQL = sSQL & " and (RGL_HORARIO.Habilitado = 0 OR RGL_HORARIO.Habilitado Is Null)"
            sSQL = sSQL & " and CPA_HORARIO.TipoCiclo = 0"
            oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)
            If (oADORec.EOF) Then
                oResumo.CR_GravaTexto("Cod Horário inválido linha " & iCont)
                bErro = True
            End If
            oADORec.Close()

            If (Trim(sParts(5)) = "") Then
                oResumo.CR_GravaTexto("Descrição não informada linha " & iCont)
                bErro = True
            End If

            ' The badge is checked only in badge mode, because only that layout has a seventh
            ' field.
            If (CBool(opTipoImp(1).Value)) Then
                sSQL = "select * from cpa_pessoa where cracha = '" & Replace(Trim(sParts(6)), "'", "''") & "'"
                oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)
                If (oADORec.EOF) Then
                    oResumo.CR_GravaTexto("Crachá não encontrado linha " & iCont)
                    bErro = True
                End If
                oADORec.Close()
            End If
        Loop

        ' Any error cancels the whole import before any write, so the database is never left
        ' half-imported by a bad file. The log is shown and the file is closed.
        If (bErro = True) Then
            oResumo.CR_GravaTexto("Nenhuma escala importada.")
            oResumo.CR_GravaTexto("Processo cancelado por inconsistências no arquivo!")

            With oResumo
                .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
                .CR_NomeArquivo = "ImpEscalaLog_" & VBLibrary.VB6Methods.Format6(Today, "DDMMYYYY", 0, 0)
                .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.crResNomeMMDDYYYY
                .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
                .CR_Titulo = "Log da Importação das Escalas"
                .CR_MostraTitTBar = CR77LibLogin.HSIS.MostraTituloTBar
                .CR_ExibeResumo(True)
            End With
            CR77Lib.oProgresso.CR_Termina()
            VBLibrary.VB6FileMethods.FileClose6(iFile)
            Exit Sub
        End If

        VBLibrary.VB6FileMethods.FileClose6(iFile)

        ' Percent per line for the next passes. With 4 lines, Cont is 25 and progress runs 25, 50,
        ' 75, 100.
        Cont = 100 / iCont
        CR77Lib.oProgresso.CR_Termina()

        ' Purge pass. It deletes the header and the dated entries for each line's company, code
        ' and competence, then clears those people's detail rows. A code repeated on several lines
        ' repeats the same deletes.
        If (chkLimpa.Value = 1) Then
            i = 0
            iFile = VBLibrary.VB6FileMethods.FreeFile6(0)
            VBLibrary.VB6FileMethods.FileOpen6(iFile, lblArquivo.Caption, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
            If iCont > 0 Then
                Cont = 100 / iCont
            End If

            Do While Not VBLibrary.VB6FileMethods.EOF6(iFile)
                Dim sReg As String = VBLibrary.VB6FileMethods.FileLineInput6(iFile)
                i = i + 1
                CR77Lib.oProgresso.CR_iTituloProcesso = "Excluindo Escalas " & i & "/" & iCont
                CR77Lib.oProgresso.CR_SetProgresso("", CShort(i * Cont))

                sParts = VBLibrary.VB6Methods.Split6(sReg, ";", -1, CompareMethod.Binary)
                sSQL = "delete from CPA_ESCALA where CodEmpresa='" & Replace(Trim(sParts(0)), "'", "''") & "'"
                sSQL = sSQL & " and CodEscala='" & Replace(Trim(sParts(1)), "'", "''") & "'"
                sSQL = sSQL & " and Competencia = " & CInt(Trim(sParts(2)))
                CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

                sSQL = "delete from CPA_ESCALA_PADRAO where CodEmpresa='" & Replace(Trim(sParts(0)), "'", "''") & "'"
                sSQL = sSQL & " and CodEscala='" & Replace(Trim(sParts(1)), "'", "''") & "'"
                sSQL = sSQL & " and Competencia = " & CInt(Trim(sParts(2)))
                CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

                ' Selects people currently assigned this schedule code whose registration in that
                ' company has a last status other than '3'. Each of them gets its details for the
                ' competence cleared.
                sSQL = "Select CPA_PESSOA.* from CPA_PESSOA, MATRICULA_EXTERNA where codEscala = '" & Replace(Trim(sParts(1)), "'", "''") & "'"
                sSQL = sSQL & " and CodPessoa = mteCodPessoa"
                sSQL = sSQL & " and mteUltSituacao<>'3'"
                sSQL = sSQL & " and mteCodEmpresa='" & Replace(Trim(sParts(0)), "'", "''") & "'"

                oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

                If Not (oADORec.EOF) Then
                    Do While oADORec.EOF = False
                        oEscDet.CodEmpresa = Trim(sParts(0))
                        oEscDet.Competencia = CInt(Trim(sParts(2)))
                        oEscDet.Cracha = CStr(oADORec.Fields("Cracha").Value)

                        oCadEscDet.CodEmpresa = Trim(sParts(0))
                        oCadEscDet.LimpaEscalaAtual(oEscDet)
                        oADORec.MoveNext()
                    Loop
                End If
                oADORec.Close()
            Loop
            VBLibrary.VB6FileMethods.FileClose6(iFile)
            CR77Lib.oProgresso.CR_Termina()
        End If

        i = 0

        ' Import pass. It reads the file again from the start.
        iFile = VBLibrary.VB6FileMethods.FreeFile6(0)
        VBLibrary.VB6FileMethods.FileOpen6(iFile, lblArquivo.Caption, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        If iCont > 0 Then
            Cont = 100 / iCont
        End If

        ' Remembers the last badge whose person record was handled, so consecutive lines for the
        ' same badge touch that record only once.
        sCracha = ""

        Do While Not VBLibrary.VB6FileMethods.EOF6(iFile)
            Dim sReg As String = VBLibrary.VB6FileMethods.FileLineInput6(iFile)
            i = i + 1
            CR77Lib.oProgresso.CR_iTituloProcesso = "Importação de Escalas " & i & "/" & iCont
            CR77Lib.oProgresso.CR_SetProgresso("", CShort(i * Cont))
            sParts = VBLibrary.VB6Methods.Split6(sReg, ";", -1, CompareMethod.Binary)

            ' The header row is inserted only if it does not exist yet, so many lines share one
            ' header. The description from the first line of a code wins. The positional insert
            ' assumes the column order company, competence, code, description.
            sSQL = "Select * from CPA_ESCALA where CodEmpresa = '" & Replace(Trim(sParts(0)), "'", "''") & "'"
            sSQL = sSQL & " and Competencia = " & CInt(Trim(sParts(2)))
            sSQL = sSQL & " and CodEscala = '" & Replace(Trim(sParts(1)), "'", "''") & "'"

            oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

            If (oADORec.EOF) Then
                sSQL = "Insert into CPA_ESCALA values ('" & Replace(Trim(sParts(0)), "'", "''") & "'," & CInt(Trim(sParts(2))) & ",'" & Replace(Trim(sParts(1)), "'", "''") & "','" & CR77Lib.oLib.CR_fCheckTexto(Trim(sParts(5))) & "')"

                CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
            End If
            oADORec.Close()


            sSQL = "Select * from CPA_ESCALA_PADRAO where CodEmpresa = '" & Replace(Trim(sParts(0)), "'", "''") & "'"
            sSQL = sSQL & " and CodEscala = '" & Replace(Trim(sParts(1)), "'", "''") & "'"
            sSQL = sSQL & " and Competencia = " & CInt(Trim(sParts(2)))
            sSQL = sSQL & " and Data = " & CR77Lib.oLib.CR_FormatData(Trim(sParts(3)), CR77LibLogin.HSIS.BDClasse)

            oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

            ' One dated entry per company, code, competence and date. A later line with the same
            ' date keeps the first line's horario. The column order here is company, code,
            ' competence, date, horario.
            If (oADORec.EOF) Then
                sSQL = "Insert into CPA_ESCALA_PADRAO values ('" & Replace(Trim(sParts(0)), "'", "''") & "','" & Replace(Trim(sParts(1)), "'", "''") & "'," & CInt(Trim(sParts(2))) & "," & CR77Lib.oLib.CR_FormatData(Trim(sParts(3)), CR77LibLogin.HSIS.BDClasse) & ",'" & Replace(Trim(sParts(4)), "'", "''") & "')"

                CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
            End If
            oADORec.Close()
            ' Code-based mode: the line becomes one detail row for each active person currently
            ' assigned the schedule code, using the same query as the purge pass.
            If (CBool(opTipoImp(0).Value)) Then
                sSQL = "Select CPA_PESSOA.* from CPA_PESSOA, MATRICULA_EXTERNA where codEscala = '" & Replace(Trim(sParts(1)), "'", "''") & "'"
                sSQL = sSQL & " and CodPessoa = mteCodPessoa"
                sSQL = sSQL & " and mteUltSituacao<>'3'"
                sSQL = sSQL & " and mteCodEmpresa='" & Replace(Trim(sParts(0)), "'", "''") & "'"

                oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

                If Not (oADORec.EOF) Then
                    Do While oADORec.EOF = False
                        oEscDet.CodEmpresa = Trim(sParts(0))
                        oEscDet.Competencia = CInt(Trim(sParts(2)))
                        oEscDet.CodHorario = Trim(sParts(4))
                        oEscDet.Cracha = CStr(oADORec.Fields("Cracha").Value)
                        oEscDet.DataEscalada = Trim(sParts(3))
                        ' New detail rows start as not fulfilled.
                        oEscDet.Cumprida = 0

                        oCadEscDet.CodEmpresa = Trim(sParts(0))
                        oCadEscDet.Inclui(oEscDet)
                        oADORec.MoveNext()
                    Loop
                End If
                oADORec.Close()
            Else
                ' Badge-based mode. The person is looked up only when the badge differs from the
                ' previous line, so the file is processed most efficiently when it is grouped by
                ' badge.
                If Not (sCracha = Trim(sParts(6))) Then
                    oEstrutura = oCadPes.BuscaCracha(Trim(sParts(6)))
                    ' Only people whose TipoHorario is 0 are switched to 1 and given the schedule
                    ' code. A history entry dated with the line's date records the switch and
                    ' keeps their current CodHorario. People already on another type skip this
                    ' block.
                    If (oEstrutura.TipoHorario = 0) Then
                        oEstrutura.TipoHorario = 1
                        oEstrutura.CodEscala = Trim(sParts(1))
                        oCadPes.Salva(oEstrutura)

                        oHist.TipoHorario = 1
                        oHist.CodHorario = oEstrutura.Horario.CodHorario
                        oHist.CodPessoa = oEstrutura.CodPessoa
                        oHist.DataAlteracao = Trim(sParts(3))

                        oHist.Observacao = "Registro gerado pelo importador de escalas"
                        oCadHist.Inclui(oHist)
                    End If
                    sCracha = Trim(sParts(6))
                End If

                oEscDet.CodEmpresa = Trim(sParts(0))
                oEscDet.Competencia = CInt(Trim(sParts(2)))
                oEscDet.CodHorario = Trim(sParts(4))
                oEscDet.Cracha = Trim(sParts(6))
                oEscDet.DataEscalada = Trim(sParts(3))
                oEscDet.Cumprida = 0

                oCadEscDet.CodEmpresa = Trim(sParts(0))
                oCadEscDet.Inclui(oEscDet)
                ' Every badge line also writes the schedule code onto the person, whatever their
                ' TipoHorario.
                sSQL = "Update cpa_pessoa set CodEscala = '" & Replace(Trim(sParts(1)), "'", "''") & "' where cracha = '" & Replace(Trim(sParts(6)), "'", "''") & "'"
                CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
            End If
        Loop

        If (bErro = True) Then
            With oResumo
                .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
                .CR_NomeArquivo = "ImpEscalaLog_" & VBLibrary.VB6Methods.Format6(Today, "DDMMYYYY", 0, 0)
                .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.crResNomeMMDDYYYY
                .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
                .CR_Titulo = "Log da Importação das escalas"
                .CR_MostraTitTBar = CR77LibLogin.HSIS.MostraTituloTBar
                .CR_ExibeResumo(True)
            End With
        End If
' Reached after a normal finish and after any runtime error through Resume. It closes whichever
' handle is open at that moment, ends the progress display, shows the completion message and
' reloads the grid.
ExecImport:

        VBLibrary.VB6FileMethods.FileClose6(iFile)
        CR77Lib.oProgresso.CR_Termina()
        VBLibrary.VB6Methods.MsgBox6("Importação Concluída", MsgBoxStyle.Information, "AVISO")
        cmdBusca_Click()

        Exit Sub

ExibeErr:
        CR77Lib.CR_s77ExibeMsg(Err, "Importação")
        Resume ExecImport

    End Sub

    ''' <summary>
    ''' Opens the per-team schedule form for the competence, code and description in the edit
    ''' fields. CInt fails if the competence text is not numeric.
    ''' </summary>
    Private Sub cmdPadrao_Click() Handles cmdPadrao.Click
        VBLibrary.VB6Methods.Load6(My.Forms.f77EscalaPorTurmaNew)
        My.Forms.f77EscalaPorTurmaNew.Competencia = CInt(txCompetencia.Text)
        My.Forms.f77EscalaPorTurmaNew.CodEscala = txCodigo.Text
        My.Forms.f77EscalaPorTurmaNew.Descricao = txDescricao.Text
        My.Forms.f77EscalaPorTurmaNew.Carrega()
    End Sub

	''' <summary>
	''' Dispatches toolbar buttons by key. Errors in any case show a message and end at ExecClicado,
	''' which restores the mouse pointer.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo ExibeErr
		Dim sSQL As String = ""
		Dim oADORec As ADODB.Recordset
		
		Select Case (Button.Key)
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			Case "SELECT"
                ' The event fires before the unload, so the listener receives oEscala while the
                ' form still exists.
                RaiseEvent Selecao(oEscala)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
				
			Case "EDITA"
				' EDITA requires the include privilege. It opens the edit tab with the code locked
				' and loads the record selected in the grid.
				If Not (CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0)) Then
					Exit Sub
				End If
				
				fInclusao = False
				
				SSTab1.Tab = CShort(1)
				SSTab1.TabCaption(CShort(1)) = "Edição"
				SSTab1.TabEnabled(CShort(1)) = True
				
				CRTBAR1.CR_SetBarra("2112110")
				txCodigo.Enabled = False
				
				sCarregaObjeto()
				
			Case "SALVA"
				' Only the code and description are written back; the competence stays whatever
				' sCarregaObjeto loaded into oEscala.
				oEscala.CodEscala = txCodigo.Text
				oEscala.Descricao = CR77Lib.oLib.CR_fCheckTexto(txDescricao.Text)
				oCadEscala.Edita(oEscala)
				
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBMovePrimeiro)
				
			Case "INCLUI"
				If Not (CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclui, 0)) Then
					Exit Sub
				End If
				
				' New schedules are created in the per-team form, not in this form's edit tab.
				VBLibrary.VB6Methods.Load6(My.Forms.f77EscalaPorTurmaNew)
				My.Forms.f77EscalaPorTurmaNew.Exibe()
				
			Case "EXCLUI"
				
				If Not (CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0)) Then
					Exit Sub
				End If
				
				If (txCodigo.Text = "") Then
					VBLibrary.VB6Methods.MsgBox6("Selecione uma escala para exclusão.", MsgBoxStyle.Information, "AVISO")
					Exit Sub
				Else
					' Two confirmations are required: the standard delete message, then an
					' explicit warning that every employee's schedule for this competence and code
					' will be removed.
					If (CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes) Then
						If (VBLibrary.VB6Methods.MsgBox6("ATENÇÃO : Deseja realmente excluir toda a programação de escala de todos os colaboradores da competência/escala selecionada " & txCompetencia.FormattedText & " escala " & txCodigo.Text, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Nothing) = MsgBoxResult.No) Then
							Exit Sub
						End If
						
						' Uses the logged-in company, not a value from the grid. The competence
						' text is embedded without quotes, so it must be numeric.
						sSQL = "delete from CPA_ESCALA where CodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
						sSQL = sSQL & " and CodEscala='" & Replace(txCodigo.Text, "'", "''") & "'"
						sSQL = sSQL & " and Competencia = " & txCompetencia.Text
						CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

                        sSQL = "delete from CPA_ESCALA_PADRAO where CodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
                        sSQL = sSQL & " and CodEscala='" & Replace(txCodigo.Text, "'", "''") & "'"
                        sSQL = sSQL & " and Competencia = " & txCompetencia.Text
                        CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

                        ' As in the import purge, every active person assigned this code has its
                        ' details for the competence cleared, so no details stay orphaned after
                        ' the header is gone.
                        sSQL = "Select CPA_PESSOA.* from CPA_PESSOA, MATRICULA_EXTERNA where codEscala = '" & Replace(txCodigo.Text, "'", "''") & "'"
                        sSQL = sSQL & " and CodPessoa = mteCodPessoa"
                        sSQL = sSQL & " and mteUltSituacao<>'3'"
                        sSQL = sSQL & " and mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"

                        oADORec = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

                        If Not (oADORec.EOF) Then
                            Do While oADORec.EOF = False
                                oEscDet.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                                oEscDet.Competencia = CInt(txCompetencia.Text)
                                oEscDet.Cracha = CStr(oADORec.Fields("Cracha").Value)

                                oCadEscDet.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                                oCadEscDet.LimpaEscalaAtual(oEscDet)
                                oADORec.MoveNext()
                            Loop
                        End If

                        ' The audit entry records company, formatted competence and code.
                        CR77Lib.oAudit.CR_Registra("Cad. Escala/Exclusão/Empresa/Compet/Código : " & CR77LibLogin.HSIS.CodEmpresa & " / " & txCompetencia.FormattedText & " / " & txCodigo.Text)
						
						CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBMovePrimeiro)
					End If
				End If
				
			Case "CANCELA"
				
				' Returns to the list tab, disables the edit tab, clears the edit fields and the
				' competence filter, then reloads the full list.
				SSTab1.Tab = CShort(0)
				SSTab1.TabCaption(CShort(1)) = "..."
				SSTab1.TabEnabled(CShort(1)) = False
				
				CRTBAR1.CR_SetBarra("1222220")
				
				fInclusao = False
				Call sLimpaTela()
				mskCompet.Text = ""
				Call sCarregaGrade()
				
			Case "IMPRIME"
				
				' The print case only checks the privilege and yields to pending window messages.
				If Not (CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0)) Then
					Exit Sub
				End If
                VBLibrary.VB6Methods.DoEvents6()
        End Select

ExecClicado:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
		
ExibeErr: 
		Call CR77Lib.CR_s77ExibeMsg(Err, "Operação")
		Resume ExecClicado
		Resume
	End Sub
	
	
	''' <summary>
	''' Loads the schedule matching the competence and code in the edit fields, recalculates the
	''' period dates, and copies the first match back into the fields.
	''' </summary>
	Private Sub sCarregaObjeto()
		On Error GoTo ExibeErr
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		
		With oCadEscala
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            Call .Carrega(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), txCodigo.Text)
			Call sAjustaDatas()
            If Not (.Escalas Is Nothing) Then
                ' The default indexed property is 1-based. Because the code is passed to Carrega,
                ' the first item is the requested schedule.
                oEscala = oCadEscala(1)

                With oEscala
                    txCodigo.Text = .CodEscala
                    txDescricao.Text = .Descricao
                    cmdEscala.Enabled = True
                End With
            End If
        End With

ExecCarrega: 
        fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
ExibeErr: 
		Call CR77Lib.CR_s77ExibeMsg(Err, "Busca Dados")
		Resume ExecCarrega
		Resume
	End Sub
	
	''' <summary>
	''' Rebuilds the grid from oCadEscala for the competence in mskCompet and tries to keep the
	''' previously selected row.
	''' </summary>
	Private Sub sCarregaGrade()
		
		On Error GoTo ExibeErr
        Dim i As Short
        Dim iPos As Short = 0
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		fLoading = True
		
		' The selection is saved before Clear so it can be restored after the reload.
		iPos = grGrid.RowSel
		grGrid.Clear()

        With grGrid
            .Cols = 3
            ' Starts with 20 rows so the grid looks filled even when few schedules exist. It grows
            ' by one row for each schedule beyond that.
            .Rows = 20
            .Row = 0
            .Col = 0
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 950
            .Text = "Compet"

            .Col = 1
            .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = 1100
            .Text = "Código"
            .Col = 2
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(2) = 3400
            .Text = "Descrição"
        End With

        i = 0

		' Hidden while filling to avoid repainting after each cell. DoEvents in the loop keeps the
		' window responsive.
		grGrid.Visible = False
        With oCadEscala
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            ' Val of an empty or non-numeric mask gives 0, which is passed to Carrega as the
            ' competence.
            Call .Carrega(CInt(Val(mskCompet.Text)), "")
            If Not (.Escalas Is Nothing) Then
                ' The loop variable is the form-level oEscala, so after the loop it refers to the
                ' last schedule listed.
                For Each oEscala In .Escalas
                    i = i + 1
                    With grGrid
                        If i > .Rows - 1 Then
                            .Rows = i + 1
                        End If
                        .Row = i
                        .Col = 0
                        ' Competence 202403 is shown as "2024/03".
                        .Text = VBLibrary.VB6Methods.Format6(oEscala.Competencia, "####\/0#", 0, 0)

                        .Col = 1
                        .ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .Text = oEscala.CodEscala
                        .Col = 2
                        .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                        .Text = oEscala.Descricao
                    End With
                    Call VBLibrary.VB6Methods.DoEvents6()
                Next oEscala
            End If
        End With
        grGrid.Visible = True
		
		' The tab control is enabled only once at least one schedule is listed; it is never
		' disabled again here.
		If (i > 0) Then
			SSTab1.Enabled = True
		End If
		
		' The old row is restored only if it still exists after the reload.
		If ((grGrid.Rows) > (iPos)) And (iPos > -1) Then
			grGrid.Row = iPos
		End If
		
ExecCarrega: 
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
ExibeErr: 
		' The grid is made visible again here, because an error inside the loop would otherwise
		' leave it hidden.
		grGrid.Visible = True
		Call CR77Lib.CR_s77ExibeMsg(Err, "Carga da Tela")
		Resume ExecCarrega
		Resume
	End Sub
	
	''' <summary>
	''' Clears and locks the edit fields under fLoading, so the Change handlers do not flag the form
	''' as modified.
	''' </summary>
	Private Sub sLimpaTela()
		On Error GoTo ExibeErr
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		fLoading = True
		
		txCompetencia.Text = ""
		txCompetencia.Enabled = False
		
		lblDataInicio.Caption = ""
		lblDataTermino.Caption = ""
		
		txCodigo.Text = ""
		txDescricao.Text = ""
		
ExecLimpa: 
		fLoading = False
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
		
ExibeErr: 
		Call CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")
		Resume ExecLimpa
	End Sub
	
	''' <summary>
	''' The grid is reloaded every time the form is activated, including when returning from the
	''' detail or team forms.
	''' </summary>
	Private Sub Form_Activate() Handles MyBase.Activate
        cmdBusca_Click()
    End Sub
	
	''' <summary>
	''' Binds each data object to the database class and its own connection before any load or save.
	''' The import's direct SQL uses the session connection instead.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon

        CR77Lib.CR_s77SetLeftPos(Me, 0)
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)

        ' Privilege key for schedule maintenance, used by all later privilege checks.
        sUsrPrivInd = L_LIB.A_Priv.EscServ

        SSTab1.Tab = CShort(0)
        SSTab1.TabCaption(CShort(1)) = "..."
        SSTab1.TabEnabled(CShort(1)) = False

        'Designação das conexões
        With oCadEscala
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadEscDet
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadPes
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadHist
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
    End Sub
	
    ''' <summary>
    ''' Errors are ignored so closing always completes. It saves the window position and also
    ''' unloads the detail form opened from here.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        CR77Lib.CR_s77SetLeftPos(Me, 1)
        VBLibrary.VB6Methods.Unload6(My.Forms.f77CadEscDetalheNew)
        oCadEscala = Nothing
        oEscala = Nothing
    End Sub

    ''' <summary>
    ''' A click on an empty row resets the toolbar. Otherwise it copies competence, code and
    ''' description into the edit fields and highlights the whole row.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            If (.Text = "") Then
                CRTBAR1.CR_SetBarra("1222220")
            Else
                txCompetencia.Text = .Text
                .Col = 1
                txCodigo.Text = .Text
                .Col = 2
                txDescricao.Text = .Text

                CRTBAR1.CR_SetBarra("2112110")

                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as a click, but it then presses the selection button, which ends in the SELECT case of
    ''' the toolbar handler.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If (.Text = "") Then
                iCodigo = -1
                CRTBAR1.CR_SetBarra("1222220")
            Else
                txCompetencia.Text = .Text
                .Col = 1
                txCodigo.Text = .Text
                .Col = 2
                txDescricao.Text = .Text

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBSelecao)

                .Col = 0
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Leaving the edit tab by any route discards the edit state and reloads the list, as CANCELA
    ''' does.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        If (PreviousTab = 1) Then
            CRTBAR1.CR_SetBarra("2222120")

            SSTab1.Tab = CShort(0)
            SSTab1.TabCaption(CShort(1)) = "..."
            SSTab1.TabEnabled(CShort(1)) = False

            fInclusao = False
            Call sLimpaTela()
            Call sCarregaGrade()
        End If

    End Sub
	
    ''' <summary>
    ''' Only reacts to user typing; programmatic fills are masked by fLoading.
    ''' </summary>
    Private Sub txCodHorario_Change()
        If Not (fLoading) Then
            CRTBAR1.CR_SetBarra("2221121")
        End If
    End Sub
	
	Private Sub txCodLotacao_Change()
		If Not (fLoading) Then
			CRTBAR1.CR_SetBarra("2221121")
		End If
	End Sub

    Private Sub txCompetencia_LostFocus() Handles txCompetencia.LostFocus
        Call sAjustaDatas()
    End Sub

    ''' <summary>
    ''' Derives the period start and end from the competence and the point-closing day parameter,
    ''' and shows them in the labels that cmdEscala passes on.
    ''' </summary>
    Private Sub sAjustaDatas()
        With oPeriodo
            .Monta(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), L_LIB.oRegParam.DiaFechamPonto)
            lblDataInicio.Caption = .DataInicio
            lblDataTermino.Caption = .DataTermino
        End With
    End Sub

    ''' <summary>
    ''' A user edit of the description switches the toolbar to its save-enabled state; loads under
    ''' fLoading do not.
    ''' </summary>
    Private Sub txDescricao_Change() Handles txDescricao.Change
        If Not (fLoading) Then
            CRTBAR1.CR_SetBarra("2201120")
        End If
    End Sub
End Class
