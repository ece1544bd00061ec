' Lets the user pick a fixed-position text file and import its lines into the database for the
' competência typed in txCompetencia, writing each problem to a log that is shown at the end.
' sBuscaArquivo, reached from the toolbar "EDITA" key, sets sArquivo and lTamArq. Form_Load
' connects oAFDMgr before any import button can use it. cmdImp_Click imports only the header and
' type 3 marks of known PIS numbers, then queues each person and day touched in CPA_PROC_PENDENTE.
' cmdImporta_Click stores the header, the trailer and the type 2 to 5 lines, and compares the
' trailer counts with the lines read. cmdlimpa_Click deletes the marks of the competência that
' fall outside its period.
Option Strict Off
Option Explicit On

Imports System.Text
Imports VBLibrary
Imports CRLib80

Partial Friend Class f77ImportaAFD
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Created anew at the start of each import run. CR_GravaTexto fills it with log lines, and the
    ''' LimpaImportacao block displays it, on both the normal path and the error path.
    ''' </summary>
    Private oResumo As CRResMgr80.CRGerenciadorResumos
    ''' <summary>
    ''' Shared by both import handlers. Form_Load gives it its BDClasse and connection, and each run
    ''' sets Competencia before any record is written.
    ''' </summary>
    Dim oAFDMgr As o77AFDGerenciador = New o77AFDGerenciador
    ''' <summary>
    ''' Configured in Form_Load and released in Form_Unload.
    ''' </summary>
    Dim oCadDisp As o77CadDispositivo = New o77CadDispositivo

    ''' <summary>
    ''' Set only by sBuscaArquivo. While it is empty, both import handlers show message 973 and
    ''' stop.
    ''' </summary>
    Dim sArquivo As String = ""
    ''' <summary>
    ''' Size taken when the file is chosen. A zero size disables cmdImporta. The import handlers
    ''' read the size again with FileLen.
    ''' </summary>
    Dim lTamArq As Integer

    Dim sUsrPrivInd As String = ""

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

    ''' <summary>
    ''' Shows the open dialog filtered to .txt files and stores the chosen path. It lists the path,
    ''' file date and size in List1, and enables cmdImporta only when the file has bytes.
    ''' </summary>
    Private Sub sBuscaArquivo()
        On Error GoTo TrataErro
        With CR77LibConfig.oCmdDialog
            .CancelError = True
            .DialogTitle = "Arquivo movimentos do ponto"
            .Filter = "Texto (*.txt)|*.txt"
            .ShowOpen()
            If Err.Number = 32755 Then
                Exit Sub
            End If
            ' sArquivo is set before FileLen runs, so a failure on the next line leaves the new
            ' path stored, while List1 still shows the old details.
            sArquivo = .FileName
            Dim TenteLimpar As String = .FileTitle
            lTamArq = FileLen(sArquivo)
            ' Cleared so that List1 describes only the file just chosen.
            List1.Clear()
            List1.AddItem("AFD: " & sArquivo)
            List1.AddItem("Data: " & VB6Methods.FileDateTime6(sArquivo))
            List1.AddItem("Tamanho: " & lTamArq)
            ' Only cmdImporta is enabled or disabled here; cmdImp keeps its state.
            If lTamArq = 0 Then
                oErr.CR_ExibeErros(974, "", 16, "Crítica", 1)
                cmdImporta.Enabled = False
            Else
                cmdImporta.Enabled = True
            End If
        End With

        Exit Sub
TrataErro:
        ' Error 32755 leaves quietly, keeping the previous selection and List1 contents. Any other
        ' error is reported under the caption "Abre arquivo".
        If Err.Number = 32755 Then Exit Sub
        CR_s77ExibeMsg(Err, "Abre arquivo")

    End Sub
    ''' <summary>
    ''' Marks-only import. The line starting with nine zeros becomes the TR1 header. Lines with "3"
    ''' in column 10 are checked for date, period, time and PIS, and saved as TR3 with the person's
    ''' code; all other lines are ignored. Each saved mark adds a person/day entry to
    ''' oDiasProcessar, and after the loop a pending row is inserted for each pair not already
    ''' present.
    ''' </summary>
    Private Sub cmdImp_Click() Handles cmdImp.Click
        On Error GoTo TrataErro
        Dim oPes As o77CadPessoa = New o77CadPessoa
        Dim oPesPto As o77PessoaPto
        Dim oPeriodo As o77Periodo = New o77Periodo
        Dim oCadHor As o77CadHorario = New o77CadHorario
        Dim oAFD1 As o77AFDTR1 = New o77AFDTR1
        Dim oAFD3 As o77AFDTR3 = New o77AFDTR3

        Dim iArq As Short
        Dim sLinha As String = ""
        Dim lTamanho As Integer
        Dim iNroLinha As Integer
        Dim iLinhaAtual As Integer
        Dim iPercArq As Integer
        Dim fIncremento As Double
        Dim sTipoLinha As String = ""
        Dim sTipoReg As String = ""
        Dim sPIS As String = ""
        Dim sPISAnterior As String = ""
        Dim sDataMarcacao As String = ""
        Dim sHoraMarcacao As String = ""
        Dim lSequencia As Integer
        Dim sDataInicio As String = ""
        Dim sDataTermino As String = ""
        Dim lProcessamento As Boolean
        Dim sHora As String
        ' Taken once in "hmm" form, so 9:05 gives "905". The log name built at the start and at
        ' the end then match even if the run crosses a minute.
        sHora = VB6Methods.Format6(TimeOfDay, "hmm", 0, 0)

        Dim fTemRegImportado As Boolean = False

        Dim iComp As Single
        Dim iCont As Integer

        ' Gets one entry per saved mark, in file order and with repeats. Repeats are collapsed
        ' later only when they follow each other.
        Dim oDiasProcessar As List(Of TD_DiasProc) = New List(Of TD_DiasProc)

        If sArquivo = "" Then
            oErr.CR_ExibeErros(973, "", 16, "Crítica", 1)
            Exit Sub
        End If
        If CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If

        With oPes
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With
        With oPeriodo
            ' Monta derives the period from the competência and the closing-day parameter. The
            ' dd/mm/yyyy strings below drive the range test for every mark and the first log line.
            .Monta(CRBiblioteca.GetTextBoxValue(txCompetencia), oRegParam.DiaFechamPonto)
            sDataInicio = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            sDataTermino = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With

        ' Answering No returns before the log is created and before anything is deleted. The
        ' deletion itself happens later, in AFDLimpaTodo.
        If chkLimpaTudo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            If VB6Methods.MsgBox6("ATENÇÃO : Deseja realmente excluir TODAS as marcações da competência " & txCompetencia.Text, vbYesNo + vbQuestion, Nothing) = vbNo Then Exit Sub
        End If

        List2.Clear()
        List2.AddItem("* Período do Ponto: " & sDataInicio & " - " & sDataTermino)

        ' The log name is ImpAFDLog_<competência>_<sHora>, so runs in different minutes write
        ' separate files.
        oResumo = New CRResMgr80.CRGerenciadorResumos
        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpAFDLog_" & CRBiblioteca.GetTextBoxValue(txCompetencia) & "_" & sHora
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.fieRESTXT
            .CR_NroEstacao = HSIS.NroEstacao
        End With
        List2.AddItem("* Log: " & HSIS.DiretorioTemp & "ImpAFDLog_" & CRBiblioteca.GetTextBoxValue(txCompetencia) & "_" & sHora)
        oResumo.CR_GravaTexto("* Período do Ponto: " & sDataInicio & " - " & sDataTermino)

        ' Kept at -1 until FreeFile6 succeeds, so the cleanup closes a file only if one was
        ' opened.
        iArq = -1
        lTamanho = FileLen(sArquivo)
        ' Estimates the line count for the progress bar only. A 3400-byte file gives 100 lines and
        ' a 1% step per line. A file under 34 bytes gives 0, which is forced to 1 so the division
        ' below cannot be by zero.
        iNroLinha = Int(lTamanho / 34)
        If iNroLinha = 0 Then iNroLinha = 1
        fIncremento = 100 / iNroLinha

        With oProgresso
            .CR_iPermiteInterromper = True
            .CR_iTituloJanela = "Importação dos Movimentos"
            .CR_iTituloProcesso = "Importando..."
        End With

        With oAFDMgr
            .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
            If chkLimpaTudo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                ' Runs before the file is opened, so if the open then fails, the stored data for
                ' the competência is already gone.
                .AFDLimpaTodo()
            End If
            ' The header line overwrites these fields. If the file has no header, the values
            ' returned here are the ones whose NroFabREP may be copied into TR3.
            oAFD1 = .BuscaAFDTR1
        End With

        ' Stays 1 for the whole run. It goes into TR1.Sequencia and into the error log line.
        lSequencia = 1

        iArq = VB6FileMethods.FreeFile6(0)
        VB6FileMethods.FileOpen6(iArq, sArquivo, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        sPISAnterior = ""
        lProcessamento = False

        Dim fTemRateio As Boolean
        ' When UsaRateio is 1, each TR3 carries the REP number from the header; otherwise it gets
        ' an empty string.
        If oRegParam.UsaRateio = 1 Then fTemRateio = True Else fTemRateio = False

        Do Until VB6FileMethods.EOF6(iArq) = True
            sLinha = VB6FileMethods.FileLineInput6(iArq)
            iLinhaAtual = iLinhaAtual + 1
            ' Only the first nine characters are compared for the header; every other line is
            ' classified by column 10.
            sTipoLinha = Strings.Left(sLinha, 9)

            If sTipoLinha = "000000000" Then
                With oAFD1
                    ' CShort fails on a non-digit in column 11, which sends control to TrataErro
                    ' and ends the import.
                    .TipoEmpregador = CShort(Mid$(sLinha, 11, 1))
                    .CNPJCPF = Mid$(sLinha, 12, 14)
                    .CEI = Mid$(sLinha, 26, 12)
                    .RazaoSocial = Trim(Mid$(sLinha, 38, 150))
                    .NroFabREP = Mid$(sLinha, 188, 17)
                    .DataInicial = CR_f77FormataData(Mid$(sLinha, 205, 8))
                    .DataFinal = CR_f77FormataData(Mid$(sLinha, 213, 8))
                    .DataGeracao = CR_f77FormataData(Mid$(sLinha, 221, 8))
                    .HoraGeracao = Mid$(sLinha, 229, 4)

                    .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                    .Sequencia = lSequencia

                End With
                oAFDMgr.AFDGravaTR1(oAFD1)
                List2.AddItem("Número do REP:" & oAFD1.NroFabREP)
            Else
                ' Only type 3 is handled here; other types go straight to the progress update.
                sTipoReg = Mid$(sLinha, 10, 1)
                If sTipoReg = "3" Then
                    sDataMarcacao = CR_f77FormataData(Mid$(sLinha, 11, 8))
                    ' Each check below logs the raw line. chkInterrompe then decides between
                    ' stopping the whole run and skipping just this line.
                    If CR77Lib.oLib.CR_fIsDate(sDataMarcacao) = False Then
                        oResumo.CR_GravaTexto("* Data mal formada: " & sDataMarcacao & "  (" & sLinha & ")")
                        If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            lProcessamento = True
                            Exit Do
                        Else
                            GoTo ProximoRegistro
                        End If
                    End If
                    ' DateDiff(mark, start) > 0 means the mark is before DataInicio, and
                    ' DateDiff(mark, end) < 0 means it is after DataTermino. A mark two days
                    ' before the start gives 2 and is rejected; a mark on DataTermino gives 0 and
                    ' is kept.
                    If VB6VariantMethods.DateDiff6("d", sDataMarcacao, sDataInicio, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Or VB6VariantMethods.DateDiff6("d", sDataMarcacao, sDataTermino, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                        ' When CustomID is "CST0002" the log line is skipped, but the stop-or-skip
                        ' decision below still applies.
                        If HSIS.CustomID <> "CST0002" Then oResumo.CR_GravaTexto("* Marcação fora do período: " & sDataMarcacao & "  (" & sLinha & ")")
                        If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            lProcessamento = True
                            Exit Do
                        Else
                            GoTo ProximoRegistro
                        End If
                    End If
                    sHoraMarcacao = Mid$(sLinha, 19, 4)
                    ' In this routine a bad time always skips the mark, whether or not the run
                    ' stops.
                    If oCadHor.ValidaHora(sHoraMarcacao) = False Then
                        oResumo.CR_GravaTexto("* Hora mal formada: " & sHoraMarcacao & "  (" & sLinha & ")")
                        If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            lProcessamento = True
                            Exit Do
                        Else
                            GoTo ProximoRegistro
                        End If
                    End If
                    sPIS = CR_f77TrataPIS(Mid$(sLinha, 23, 12))
                    ' BuscaPIS runs only when the PIS differs from the previous type 3 line, so
                    ' consecutive marks reuse oPesPto. An unknown PIS is logged once per run of
                    ' consecutive lines, and all of its marks are skipped at the next check.
                    If sPIS <> sPISAnterior Then
                        oPesPto = oPes.BuscaPIS(sPIS)
                        If oPesPto Is Nothing Then
                            oResumo.CR_GravaTexto("* PIS inexistente: " & sPIS & "  (" & sLinha & ")")
                            If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                lProcessamento = True
                                Exit Do
                            End If
                        End If
                        sPISAnterior = sPIS
                    End If
                    ' oPesPto is Nothing when the lookup found no person, so marks without a
                    ' person are never written.
                    If oPesPto Is Nothing Then GoTo ProximoRegistro
                    'REGISTROS VALIDOS

                    With oAFD3
                        .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                        .DataMarcacao = sDataMarcacao
                        .HoraMarcacao = sHoraMarcacao
                        .NroPIS = sPIS
                        .CodPessoa = oPesPto.CodPessoa
                        If fTemRateio = True Then
                            .NroFabricaREP = oAFD1.NroFabREP & ""
                        Else
                            .NroFabricaREP = ""
                        End If
                    End With
                    ' oAFD3 is reused across lines, and every field is reassigned before each
                    ' save.
                    oAFDMgr.AFDGravaTR3(oAFD3)
                    fTemRegImportado = True

                    Dim CD As TD_DiasProc
                    CD.CodPes = oPesPto.CodPessoa
                    ' GetIndice turns the mark's date into the period index that is stored with
                    ' the pending row.
                    CD.Indice = oPeriodo.GetIndice(sDataMarcacao)
                    CD.Data = sDataMarcacao
                    oDiasProcessar.Add(CD)

                End If

            End If

ProximoRegistro:

            iPercArq = Fix(fIncremento * iLinhaAtual)
            If iPercArq > 100 Then iPercArq = 100
            ' A True result is treated as the user's stop request: message 952 is shown and the
            ' run counts as interrupted.
            If oProgresso.CR_SetProgresso("", iPercArq) Then
                oErr.CR_ExibeErros(952, "", 16, "Crítica", 1)
                lProcessamento = True
                Exit Do
            End If
            ' Lets the form and the progress window repaint and receive the stop click during the
            ' loop.
            VB6Methods.DoEvents6()
        Loop

        'Processar no banco de dados os dias alterados
        Dim sSQL As StringBuilder = New StringBuilder
        ' Hold the last person/index pair handled, so consecutive entries for the same day cost
        ' one query. A pair seen again later is queried again, and the SELECT stops a duplicate
        ' insert.
        Dim lCodPes As Long = 0
        Dim iIndice As Short = 0

        ' Also runs after an interrupted loop, so marks already saved still get their pending
        ' rows.
        If oDiasProcessar.Count > 0 Then
            ' Closes the import progress and reuses the window for this phase.
            ' CR_iPermiteInterromper ends as False, and the SetProgresso result is ignored here,
            ' so this phase always runs to the end.
            oProgresso.CR_Termina()
            With oProgresso
                .CR_iPermiteInterromper = True
                .CR_iTituloJanela = "Processamentos pendentes"
                .CR_iTituloProcesso = "Gerando..."
                .CR_iPermiteInterromper = False
            End With
            ' With 8 entries each step is 12.5, and iCont * iComp reaches exactly 100 on the last
            ' entry.
            iComp = 100 / oDiasProcessar.Count
            iCont = 0
            VB6Methods.DoEvents6()
            For i = 0 To oDiasProcessar.Count - 1
                iCont += 1
                oProgresso.CR_SetProgresso("", iCont * iComp)
                Dim AA As TD_DiasProc = oDiasProcessar.Item(i)
                If lCodPes <> AA.CodPes Or iIndice <> AA.Indice Then
                    lCodPes = AA.CodPes
                    iIndice = AA.Indice
                    sSQL.Clear()
                    ' Competencia comes from oAFD3. At least one TR3 was saved to reach this
                    ' point, and each got the textbox value.
                    sSQL.Append(String.Format("Select indice FROM CPA_PROC_PENDENTE WHERE CodPessoa = {0} And Competencia = {1} And Indice = {2}", AA.CodPes, oAFD3.Competencia, AA.Indice))
                    Dim rs As ADODB.Recordset = HSIS.BDConexao.Execute(sSQL.ToString(), , 0)
                    If rs.EOF() Then
                        sSQL.Clear()
                        ' Inserted only when no row exists for that person, competência and index.
                        ' Origem is always 3, and the date is formatted for the database type
                        ' given by BDClasse.
                        sSQL.Append(String.Format("INSERT INTO CPA_PROC_PENDENTE (Competencia, CodPessoa, Indice, DiaPendente, Origem) VALUES ({0}, {1},{2}, {3}, 3)", oAFD3.Competencia, AA.CodPes, AA.Indice, oLib.CR_fFormatData(AA.Data, HSIS.BDClasse)))
                        HSIS.BDConexao.Execute(sSQL.ToString())
                    End If
                    rs.Close()
                End If
            Next
        End If

        ' The final message reflects a user stop or a validation stop, otherwise whether at least
        ' one TR3 was saved.
        If lProcessamento = True Then
            List2.AddItem("* ")
            List2.AddItem("* Processo interrompido!")
        Else

            If fTemRegImportado = True Then
                List2.AddItem("*")
                List2.AddItem("* Importação concluída com sucesso!")
            Else
                List2.AddItem("*")
                List2.AddItem("* Nenhum registro importado!")
            End If

        End If

' Reached both normally and through Resume from the error handler. The name is set exactly as at
' the start, so the log that was written is the one shown.
LimpaImportacao:
        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpAFDLog_" & CRBiblioteca.GetTextBoxValue(txCompetencia) & "_" & sHora
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.fieRESTXT
            .CR_NroEstacao = HSIS.NroEstacao
            .CR_Titulo = "Log da Importação do AFD"
            .CR_MostraTitTBar = HSIS.MostraTituloTBar
            .CR_ExibeResumo(True)
        End With

        If iArq > 0 Then VB6FileMethods.FileClose6(iArq)
        oProgresso.CR_Termina()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub
' Logs the sequence, PIS, date and time last read, then resumes into the cleanup so the log is
' shown and the file is closed.
TrataErro:
        CR_s77ExibeMsg(Err, "Importação")
        oResumo.CR_GravaTexto("*  Seq: " & lSequencia & ", PIS: " & sPIS & ", DataMarcacao: " & sDataMarcacao & ", Hora: " & sHoraMarcacao)
        List2.AddItem("*")
        List2.AddItem("* Importação interrompida por erro!")
        Resume LimpaImportacao
        Resume

    End Sub

    ''' <summary>
    ''' Full import. It stores the header, the trailer (nine nines) and the type 2, 3, 4 and 5
    ''' lines, counting each type it saves. Unlike cmdImp, it saves a TR3 even for an unknown PIS,
    ''' writes no person code and queues no pending days. An uninterrupted run ends by logging the
    ''' trailer counts beside the lines read.
    ''' </summary>
    Private Sub cmdImporta_Click() Handles cmdImporta.Click

        On Error GoTo TrataErro
        Dim oPes As o77CadPessoa = New o77CadPessoa
        Dim oPesPto As o77PessoaPto
        Dim oPeriodo As o77Periodo = New o77Periodo
        Dim oCadHor As o77CadHorario = New o77CadHorario
        Dim oAFD1 As o77AFDTR1 = New o77AFDTR1
        Dim oAFD2 As o77AFDTR2 = New o77AFDTR2
        Dim oAFD3 As o77AFDTR3 = New o77AFDTR3
        Dim oAFD4 As o77AFDTR4 = New o77AFDTR4
        Dim oAFD5 As o77AFDTR5 = New o77AFDTR5
        Dim oAFD9 As o77AFDTR9 = New o77AFDTR9

        Dim iArq As Short
        Dim sLinha As String = ""
        Dim lTamanho As Integer
        Dim iNroLinha As Integer
        Dim iLinhaAtual As Integer
        Dim iPercArq As Integer
        Dim fIncremento As Double
        Dim sTipoLinha As String = ""
        Dim sTipoReg As String = ""
        Dim sPIS As String = ""
        Dim sPISAnterior As String = ""
        Dim sDataMarcacao As String = ""
        Dim sHoraMarcacao As String = ""
        Dim lSequencia As Integer
        Dim sDataInicio As String = ""
        Dim sDataTermino As String = ""
        Dim lProcessamento As Boolean

        If sArquivo = "" Then
            oErr.CR_ExibeErros(973, "", 16, "Crítica", 1)
            Exit Sub
        End If
        If CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If

        With oPes
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With
        With oPeriodo
            .Monta(CRBiblioteca.GetTextBoxValue(txCompetencia), oRegParam.DiaFechamPonto)
            sDataInicio = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            sDataTermino = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With


        List2.Clear()
        List2.AddItem("* Período do Ponto: " & sDataInicio & " - " & sDataTermino)

        ' This log name has no hour suffix, so every run for the same competência uses the same
        ' name.
        oResumo = New CRResMgr80.CRGerenciadorResumos
        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpAFDLog_" & CRBiblioteca.GetTextBoxValue(txCompetencia)
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.fieRESTXT
            .CR_NroEstacao = HSIS.NroEstacao
        End With
        List2.AddItem("* Log: " & HSIS.DiretorioTemp & "ImpAFDLog_" & CRBiblioteca.GetTextBoxValue(txCompetencia) & HSIS.NroEstacao)
        oResumo.CR_GravaTexto("* Período do Ponto: " & sDataInicio & " - " & sDataTermino)

        iArq = -1
        lTamanho = FileLen(sArquivo)
        iNroLinha = Int(lTamanho / 34)
        If iNroLinha = 0 Then iNroLinha = 1
        fIncremento = 100 / iNroLinha

        With oProgresso
            .CR_iPermiteInterromper = True
            .CR_iTituloJanela = "Importação dos Movimentos"
            .CR_iTituloProcesso = "Importando..."
        End With

        With oAFDMgr
            .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
            If chkLimpaTudo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                .AFDLimpaTodo()
            End If
            oAFD1 = .BuscaAFDTR1
        End With

        lSequencia = 1

        iArq = VB6FileMethods.FreeFile6(0)
        VB6FileMethods.FileOpen6(iArq, sArquivo, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' Count the saved lines of each type, for comparison with the trailer counts at the end.
        Dim lResIncluidoTR2 As Integer = 0
        Dim lResIncluidoTR3 As Integer = 0
        Dim lResIncluidoTR4 As Integer = 0
        Dim lResIncluidoTR5 As Integer = 0
        sPISAnterior = ""
        lProcessamento = False

        Do Until VB6FileMethods.EOF6(iArq) = True
            sLinha = VB6FileMethods.FileLineInput6(iArq)
            iLinhaAtual = iLinhaAtual + 1
            sTipoLinha = Strings.Left(sLinha, 9)

            If sTipoLinha = "000000000" Then
                With oAFD1
                    .TipoEmpregador = CShort(Mid$(sLinha, 11, 1))
                    .CNPJCPF = Mid$(sLinha, 12, 14)
                    .CEI = Mid$(sLinha, 26, 12)
                    .RazaoSocial = Trim(Mid$(sLinha, 38, 150))
                    .NroFabREP = Mid$(sLinha, 188, 17)
                    .DataInicial = CR_f77FormataData(Mid$(sLinha, 205, 8))
                    .DataFinal = CR_f77FormataData(Mid$(sLinha, 213, 8))
                    .DataGeracao = CR_f77FormataData(Mid$(sLinha, 221, 8))
                    .HoraGeracao = Mid$(sLinha, 229, 4)

                    .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                    .Sequencia = lSequencia

                End With
                oAFDMgr.AFDGravaTR1(oAFD1)
                List2.AddItem("Número do REP:" & oAFD1.NroFabREP)
            ElseIf sTipoLinha = "999999999" Then
                'TRAVESEIRO
                With oAFD9
                    .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                    .Sequencia = lSequencia
                    ' Four nine-character counts start at columns 10, 19, 28 and 37. Val yields 0
                    ' for text that does not start with a number. Without a trailer line, the
                    ' values logged are those of oAFD9 as created.
                    .QuantosTR2 = Val(Mid$(sLinha, 10, 9))
                    .QuantosTR3 = Val(Mid$(sLinha, 19, 9))
                    .QuantosTR4 = Val(Mid$(sLinha, 28, 9))
                    .QuantosTR5 = Val(Mid$(sLinha, 37, 9))
                End With
                oAFDMgr.AFDGravaTR9(oAFD9)
            Else
                sTipoReg = Mid$(sLinha, 10, 1)
                If sTipoReg = "2" Then
                    With oAFD2
                        .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                        .Sequencia = lSequencia
                        .DataGravacao = CR_f77FormataData(Mid$(sLinha, 11, 8))
                        .HoraGravacao = Mid$(sLinha, 19, 4)
                        ' A non-digit in column 23 makes CShort fail and ends the import through
                        ' TrataErro.
                        .TipoEmpregador = CShort(Mid$(sLinha, 23, 1))
                        .CNPJCPF = Mid$(sLinha, 24, 14)
                        .CEI = Mid$(sLinha, 38, 12)
                        .RazaoSocial = Trim(Mid$(sLinha, 50, 150))
                        .LocalPrestacao = Mid$(sLinha, 200, 100)
                    End With
                    oAFDMgr.AFDGravaTR2(oAFD2)
                    lResIncluidoTR2 += 1
                ElseIf sTipoReg = "3" Then
                    sDataMarcacao = CR_f77FormataData(Mid$(sLinha, 11, 8))
                    If CR77Lib.oLib.CR_fIsDate(sDataMarcacao) = False Then
                        oResumo.CR_GravaTexto("* Data mal formada: " & sDataMarcacao & "  (" & sLinha & ")")
                        If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            lProcessamento = True
                            Exit Do
                        Else
                            GoTo ProximoRegistro
                        End If
                    End If
                    If VB6VariantMethods.DateDiff6("d", sDataMarcacao, sDataInicio, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Or VB6VariantMethods.DateDiff6("d", sDataMarcacao, sDataTermino, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                        oResumo.CR_GravaTexto("* Marcação fora do período: " & sDataMarcacao & "  (" & sLinha & ")")
                        If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            lProcessamento = True
                            Exit Do
                        Else
                            GoTo ProximoRegistro
                        End If
                    End If
                    sHoraMarcacao = Mid$(sLinha, 19, 4)
                    ' Here a bad time is logged but not skipped. Unless chkInterrompe is checked,
                    ' the mark is saved with that time.
                    If oCadHor.ValidaHora(sHoraMarcacao) = False Then
                        oResumo.CR_GravaTexto("* Hora mal formada: " & sHoraMarcacao & "  (" & sLinha & ")")
                        If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            lProcessamento = True
                            Exit Do
                        End If
                    End If
                    sPIS = CR_f77TrataPIS(Mid$(sLinha, 23, 12))
                    If sPIS <> sPISAnterior Then
                        oPesPto = oPes.BuscaPIS(sPIS)
                        ' An unknown PIS is logged but not skipped. The TR3 is still saved, with
                        ' no person code set in this routine.
                        If oPesPto Is Nothing Then
                            oResumo.CR_GravaTexto("* PIS inexistente: " & sPIS & "  (" & sLinha & ")")
                            If chkInterrompe.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                lProcessamento = True
                                Exit Do
                            End If
                        End If
                        sPISAnterior = sPIS
                    End If
                    'REGISTROS VALIDOS
                    With oAFD3
                        .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                        .DataMarcacao = sDataMarcacao
                        .HoraMarcacao = sHoraMarcacao
                        .NroPIS = sPIS
                        ' The REP number is always copied here, whatever UsaRateio holds.
                        .NroFabricaREP = oAFD1.NroFabREP & ""
                    End With
                    oAFDMgr.AFDGravaTR3(oAFD3)
                    lResIncluidoTR3 += 1
                ElseIf sTipoReg = "4" Then
                    With oAFD4
                        .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                        .Sequencia = lSequencia
                        ' Two date/time pairs: columns 11 and 19 hold the values before the
                        ' change, columns 23 and 31 the changed ones.
                        .DataAntesAjuste = CR_f77FormataData(Mid$(sLinha, 11, 8))
                        .HoraAntesAjuste = Mid$(sLinha, 19, 4)
                        .DataAjustada = CR_f77FormataData(Mid$(sLinha, 23, 8))
                        .HoraAjustada = Mid$(sLinha, 31, 4)
                    End With
                    oAFDMgr.AFDGravaTR4(oAFD4)
                    lResIncluidoTR4 += 1
                ElseIf sTipoReg = "5" Then
                    With oAFD5
                        .Competencia = CRBiblioteca.GetTextBoxValue(txCompetencia)
                        .Sequencia = lSequencia
                        .DataGravacao = CR_f77FormataData(Mid$(sLinha, 11, 8))
                        .HoraGravacao = Mid$(sLinha, 19, 4)
                        .TipoOperacao = Mid$(sLinha, 23, 1)
                        ' The 12 PIS characters are stored as read, without the CR_f77TrataPIS
                        ' step used for type 3.
                        .NroPIS = Mid$(sLinha, 24, 12)
                        .NomeEmpregado = Mid$(sLinha, 36, 52)
                    End With
                    oAFDMgr.AFDGravaTR5(oAFD5)
                    lResIncluidoTR5 += 1
                End If

            End If

ProximoRegistro:

            iPercArq = Fix(fIncremento * iLinhaAtual)
            If iPercArq > 100 Then iPercArq = 100
            ' The text shows the last PIS taken from a type 3 line, which may belong to an earlier
            ' line.
            If oProgresso.CR_SetProgresso("Lendo PIS " & sPIS, iPercArq) Then
                oErr.CR_ExibeErros(952, "", 16, "Crítica", 1)
                lProcessamento = True
                Exit Do
            End If
            VB6Methods.DoEvents6()
        Loop


        If lProcessamento = True Then
            List2.AddItem("* ")
            List2.AddItem("* Processo interrompido!")
        Else

            ' Lines skipped by validation are not counted, so the "Lidos" figure for R3 can be
            ' below the trailer value.
            oResumo.CR_GravaTexto("AFD-R2 informados: " & oAFD9.QuantosTR2 & " Lidos: " & lResIncluidoTR2)
            oResumo.CR_GravaTexto("AFD-R3 informados: " & oAFD9.QuantosTR3 & " Lidos: " & lResIncluidoTR3)
            oResumo.CR_GravaTexto("AFD-R4 informados: " & oAFD9.QuantosTR4 & " Lidos: " & lResIncluidoTR4)
            oResumo.CR_GravaTexto("AFD-R5 informados: " & oAFD9.QuantosTR5 & " Lidos: " & lResIncluidoTR5)

            List2.AddItem("*")
            List2.AddItem("* Importação concluída com sucesso!")


        End If

LimpaImportacao:
        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpAFDLog_" & CRBiblioteca.GetTextBoxValue(txCompetencia)
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.fieRESTXT
            .CR_NroEstacao = HSIS.NroEstacao
            .CR_Titulo = "Log da Importação do AFD"
            .CR_MostraTitTBar = HSIS.MostraTituloTBar
            .CR_ExibeResumo(True)
        End With

        If iArq > 0 Then VB6FileMethods.FileClose6(iArq)
        oProgresso.CR_Termina()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub
TrataErro:
        CR_s77ExibeMsg(Err, "Importação")
        oResumo.CR_GravaTexto("*  Seq: " & lSequencia & ", PIS: " & sPIS & ", DataMarcacao: " & sDataMarcacao & ", Hora: " & sHoraMarcacao)
        List2.AddItem("*")
        List2.AddItem("* Importação interrompida por erro!")
        Resume LimpaImportacao
        Resume


    End Sub


    ''' <summary>
    ''' Deletes the rows of the typed competência whose DataMarcacao falls outside its period. It
    ''' needs no file to be chosen. AND binds tighter than OR, so each WHERE reads (competência AND
    ''' before start) OR (competência AND after end). With no error handler, a failing Execute
    ''' propagates out of the click.
    ''' </summary>
    Private Sub cmdlimpa_Click() Handles cmdLimpa.Click
        Dim oPeriodo As o77Periodo = New o77Periodo

        Dim sSQL As String = ""
        Dim sDataInicio As String = ""
        Dim sDataTermino As String = ""

        If oModObj.GetTextBoxValue(txCompetencia) = "" Then
            oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If

        oPeriodo.Monta(oModObj.GetTextBoxValue(txCompetencia), oRegParam.DiaFechamPonto)
        With oPeriodo
            sDataInicio = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            sDataTermino = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With

        'REMOVENDO OS REGISTROS TR3 DE MARCAÇÕES
        sSQL = "Delete FROM CPA_AFD_TR3"
        sSQL = sSQL & " where Competencia = " & oModObj.GetTextBoxValue(txCompetencia) & " AND DataMarcacao < " & oLib.CR_FormatDataEdit(sDataInicio, HSIS.BDClasse, "")
        sSQL = sSQL & " or Competencia = " & oModObj.GetTextBoxValue(txCompetencia) & " AND DataMarcacao > " & oLib.CR_FormatDataEdit(sDataTermino, HSIS.BDClasse, "")
        HSIS.BDConexao.Execute(sSQL)

        sSQL = "Delete FROM CPA_AFDT_TR2"
        sSQL = sSQL & " Where Competencia = " & oModObj.GetTextBoxValue(txCompetencia) & " AND DataMarcacao < " & oLib.CR_FormatDataEdit(sDataInicio, HSIS.BDClasse, "")
        sSQL = sSQL & " or Competencia = " & oModObj.GetTextBoxValue(txCompetencia) & " AND DataMarcacao > " & oLib.CR_FormatDataEdit(sDataTermino, HSIS.BDClasse, "")
        HSIS.BDConexao.Execute(sSQL)

        VB6Methods.MsgBox6("Processo Concluído", vbInformation, "AVISO")

    End Sub

    ''' <summary>
    ''' Dispatches on the button's Key. "SAI" closes the form, "EDITA" opens the file choice, and
    ''' any other key only resets the cursor.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo clickERR_Handler
        Select Case Button.Key

            Case "SAI"
                ' Exit Sub skips the cursor reset, since the form is being unloaded.
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"
                Call sBuscaArquivo()

        End Select


ClickEXIT:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub
clickERR_Handler:
        CR_s77ExibeMsg(Err, "Operação")
        Resume ClickEXIT
    End Sub

    ''' <summary>
    ''' Gives oAFDMgr and oCadDisp the database type and connection before any button can use them,
    ''' and positions the form with mode 0.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        CR_s77SetLeftPos(Me, 0)

        sUsrPrivInd = A_Priv.IMPARQAFD

        CRTBAR1.CR_SetBarra("0100000")

        With oAFDMgr
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With oCadDisp
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
    End Sub

    ''' <summary>
    ''' On Error Resume Next keeps a failure while releasing the objects from blocking the close.
    ''' Mode 1 pairs with the mode 0 call in Form_Load.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        oAFDMgr = Nothing
        oCadDisp = Nothing
        CR_s77SetLeftPos(Me, 1)
    End Sub


    ''' <summary>
    ''' One entry per TR3 saved by cmdImp. CodPes and Indice select the pending row, and Data
    ''' becomes its DiaPendente.
    ''' </summary>
    Private Structure TD_DiasProc
        Public Property CodPes As Integer
        Public Property Indice As Short
        Public Property Data As String
    End Structure

End Class
