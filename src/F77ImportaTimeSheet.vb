' Imports a semicolon-separated time-sheet text file into the time-card occurrences of one pay
' period, after a validation pass that must succeed before anything is cleared or written. The
' toolbar's EDITA button stores the chosen path in sArquivo. cmdImporta_Click then builds the
' period from txCompetencia, fills Di and Df and creates oResumo before calling fValidaArquivo,
' which depends on all three and in turn sets Acumula, the line count the import loop's progress
' uses. Each line is split into registration, sector, company, branch, competência, date, event
' code and value, and the person is resolved through fBuscaCodAgrupMatr and then fBuscaCodPessoa.
' Problems and the final status go to the oResumo log, which is shown at the end.
Option Strict Off
Option Explicit On

Imports CRResMgr80

Friend Class F77ImportaTimeSheet
    Inherits VBLibrary.VB6Form
    Dim oResumo As CRResMgr80.CRGerenciadorResumos
    ''' <summary>
    ''' Path chosen in sBuscaArquivo; while it is empty, cmdImporta_Click refuses to run.
    ''' </summary>
    Dim sArquivo As String = ""
    Dim oCPonto As o77CartaoPonto = New o77CartaoPonto
    Dim sUsrPrivInd As String = ""
    ''' <summary>
    ''' Line count set by the first pass of fValidaArquivo; the import loop divides 100 by it to
    ''' size each progress step.
    ''' </summary>
    Dim Acumula As Short
    Dim IPrBar As Short
    ''' <summary>
    ''' Di and Df hold the first and last day of the period as dd/mm/yyyy text. cmdImporta_Click
    ''' sets them and fValidaArquivo's out-of-period check reads them, so they must be filled before
    ''' validation runs.
    ''' </summary>
    Dim Di As String = ""
    Dim Df As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Shows the open dialog for .txt files, then stores the full path in sArquivo and lists it
    ''' with the file's date in List1. With CancelError on, cancelling raises error 32755, and the
    ''' handler skips the message for that error so the user sees nothing.
    ''' </summary>
    Private Sub sBuscaArquivo()

        On Error GoTo Erro_Importa

        Dim oDialogo As VBLibrary.VB6CommonDialog
        Dim sArquivoNome As String
        Dim sArquivoExt As String

        oDialogo = CR77LibConfig.oCmdDialog
        oDialogo.CancelError = True
        oDialogo.DialogTitle = "Arquivo movimentos do TimeSheet"
        oDialogo.Filter = "Texto (*.txt)|*.txt"
        oDialogo.Action = 1

        If Err.Number = 32755 Then Exit Sub

        sArquivo = oDialogo.FileName
        sArquivoNome = oDialogo.FileTitle
        List1.Clear()
        List1.AddItem("AFD: " & sArquivo, -1)
        List1.AddItem("Data: " & CStr(VBLibrary.VB6Methods.FileDateTime6(sArquivo)), -1)

        oDialogo = Nothing

        Exit Sub

Erro_Importa:

        If Err.Number <> 32755 Then
            CR77Lib.CR_s77ExibeMsg(Err, "Abre arquivo")
        End If

    End Sub
    ''' <summary>
    ''' Runs the whole import: it checks the inputs, builds the period and the log, validates, then
    ''' reads the file a second time and writes one occurrence per line. Once the log exists, the
    ''' failed-validation, success and error paths all end at Fim_Importa, which shows the log.
    ''' </summary>
    Private Sub cmdImporta_Click() Handles cmdImporta.Click

        Dim strTexto As String
        Dim intPosicao As Integer
        Dim intArquivo As Short
        Dim intMatricula As Integer
        Dim lngValor As Double
        Dim sCodEvento As String
        Dim strSetor As String
        Dim strEmpresa As String
        Dim intCodEvento As Integer
        Dim intCodPessoa As Integer
        Dim intCodJustif As Integer
        Dim oPeriodo As New o77Periodo
        Dim oHo As New o77CadHorario
        Dim oDiaOcorr As New o77DiaOcorrencia
        Dim sDataOcorr As String
        Dim cData As String
        Dim Linha As String
        Dim TotLinhas As Double
        Dim nextAcumula As Short
        Dim iFiliRH As Short
        Dim strCodAgrupMatr As String
        Dim TotHorario As Double
        Dim TotOcor As Double
        Dim strCodigo As String
        Dim IPrLim1 As Double
        Dim IPrLim2 As Double

        On Error GoTo Erro_Trata

        If sArquivo = "" Then
            intPosicao = CR77Lib.oErr.CR_ExibeErros(973, "", vbCritical, "Crítica", 1)
            Exit Sub
        End If

        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            intPosicao = CR77Lib.oErr.CR_ExibeErros(535, "", vbCritical, "Crítica", 1)
            Exit Sub
        End If

        ' Monta receives the competência as an integer plus the configured closing day. Di and Df
        ' are kept as text because fValidaArquivo compares line dates against them.
        With oPeriodo
            .Monta(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), L_LIB.oRegParam.DiaFechamPonto)
            Di = VBLibrary.VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            Df = VBLibrary.VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With


        List2.Clear()
        List2.AddItem("* " & "Período do Ponto: " & Di & " - " & Df, -1)

        ' The log must exist before validation because fValidaArquivo writes its per-line errors
        ' into it.
        oResumo = New CRGerenciadorResumos
        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpTimeSheetLog_" & CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) & HSIS.NroEstacao
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.crNomeUnicoTemp
            .CR_NroEstacao = HSIS.NroEstacao
        End With

        List2.AddItem("* " & "Log: " & HSIS.DiretorioTemp & "ImpTimeSheetLog_" & CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) & HSIS.NroEstacao, -1)
        Call oResumo.CR_GravaTexto("* " & "Período do Ponto: " & Di & " - " & Df)

        With oProgresso
            .CR_iPermiteInterromper = True
            .CR_iTituloJanela = "Importação TimeSheet"
            .CR_iTituloProcesso = "Importando..."
        End With

        ' fValidaArquivo also counts lines into Acumula. When chkLimpaTudo is checked and every
        ' line passes, it clears existing occurrences before the loop below writes.
        If Not fValidaArquivo() Then
            VBLibrary.VB6Methods.MsgBox6("Erro na estrutura do arquivo, verifique o arquivo de Log", MsgBoxStyle.Information, "AVISO")
            GoTo Fim_Importa
        End If

        intCodPessoa = 0
        If Acumula > 0 Then IPrLim1 = 100 / Acumula
        intArquivo = CShort(VBLibrary.VB6FileMethods.FreeFile6(0))
        VBLibrary.VB6FileMethods.FileOpen6(intArquivo, sArquivo, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        While Not VBLibrary.VB6FileMethods.EOF6(intArquivo)

            strTexto = VBLibrary.VB6FileMethods.FileLineInput6(intArquivo)
            Linha = strTexto
            nextAcumula = CShort(nextAcumula + 1)
            oProgresso.CR_iTituloProcesso = "Importação" & " -> " & nextAcumula & "/" & Acumula
            IPrBar = oProgresso.CR_SetProgresso("", CShort(nextAcumula * IPrLim1))

            ' Fields are cut by walking from one ';' to the next. For example, a line starting
            ' "123;" gives intPosicao 4 and registration "123". Each Mid takes the text between
            ' the current separator and the following one, so a line with too few separators
            ' raises an error that goes to Erro_Trata.
            intPosicao = InStr(1, strTexto, ";")
            intMatricula = CInt(Trim(Mid(strTexto, 1, intPosicao - 1)))
            strSetor = Trim(Mid(strTexto, intPosicao + 1, InStr(intPosicao + 1, strTexto, ";") - (intPosicao + 1)))
            intPosicao = InStr(intPosicao + 1, strTexto, ";")
            strEmpresa = Trim(Mid(strTexto, intPosicao + 1, InStr(intPosicao + 1, strTexto, ";") - (intPosicao + 1)))
            intPosicao = InStr(intPosicao + 1, strTexto, ";")
            iFiliRH = CShort(Trim(Mid(strTexto, intPosicao + 1, InStr(intPosicao + 1, strTexto, ";") - (intPosicao + 1))))
            intPosicao = InStr(intPosicao + 1, strTexto, ";")
            cData = Trim(Mid(strTexto, intPosicao + 1, InStr(intPosicao + 1, strTexto, ";") - (intPosicao + 1)))
            intPosicao = InStr(intPosicao + 1, strTexto, ";")
            sDataOcorr = Trim(Mid(strTexto, intPosicao + 1, InStr(intPosicao + 1, strTexto, ";") - (intPosicao + 1)))
            intPosicao = InStr(intPosicao + 1, strTexto, ";")
            sCodEvento = Trim(Mid(strTexto, intPosicao + 1, InStr(intPosicao + 1, strTexto, ";") - (intPosicao + 1)))
            intPosicao = InStr(intPosicao + 1, strTexto, ";")
            ' The last field has no trailing separator, so up to 10 characters after the last ';'
            ' are taken and converted with CDbl.
            lngValor = CDbl(Trim(Mid(strTexto, intPosicao + 1, 10)))

            ' The sector field is the person-type code. Its grouping code, together with company,
            ' branch and registration, identifies the person, and 0 comes back when nothing
            ' matches; validation has already rejected lines where that happens.
            strCodAgrupMatr = fBuscaCodAgrupMatr(strSetor)
            intCodPessoa = fBuscaCodPessoa(strEmpresa, Val(iFiliRH), strCodAgrupMatr, Val(intMatricula))

            With oDiaOcorr
                .CodOcorrencia = sCodEvento
                .CodPessoa = intCodPessoa
                .Competencia = CInt(cData)
                .Indice = oPeriodo.GetIndice(sDataOcorr)
                .Justificativa = ""
                .ValorAbonado = CShort(0)
                ' The value is multiplied by 60 and stored as Short, so 1.5 becomes 90. A value
                ' above about 546.1 exceeds the Short range, and the error ends the import through
                ' Erro_Trata with the earlier lines already written.
                .ValorOcorrencia = CShort(lngValor * 60)
                .Sindicato = oModObj.CR_f76GetCodSindicato(intCodPessoa)
                .TpPessoa = oModObj.CR_fGetTipoPessoa(intCodPessoa)
            End With

            oCPonto.CodEmpresa = strEmpresa
            ' The company is set for each line because each line carries its own company field.
            oCPonto.GravaOcorrenciaRALLELIX(oDiaOcorr, 0)

            ' Lets the form and the interruptible progress window process messages between lines.
            VBLibrary.VB6Methods.DoEvents6()

        End While
        VBLibrary.VB6FileMethods.FileClose6(intArquivo)

        List2.AddItem("*", -1)
        Call oResumo.CR_GravaTexto("* ")

        List2.AddItem("* " & "Importação concluída com sucesso!", -1)
        Call oResumo.CR_GravaTexto("* " & "Importação concluída com sucesso!")


' Reached after a failed validation, after success, or through Resume from Erro_Trata. The log
' settings are set again before the log is shown.
Fim_Importa:

        With oResumo
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpTimeSheetLog_" & CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) & HSIS.NroEstacao
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.crNomeUnicoTemp
            .CR_NroEstacao = HSIS.NroEstacao
            .CR_Titulo = "Log da Importação TimeSheet"
            .CR_MostraTitTBar = HSIS.MostraTituloTBar
            .CR_ExibeResumo(True)
        End With

        oProgresso.CR_Termina()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub

' The import file is closed only if it was opened, since intArquivo stays 0 until FreeFile6
' assigns it. The validation pass closes its own file.
Erro_Trata:

        CR77Lib.CR_s77ExibeMsg(Err, "Importação")
        If intArquivo <> 0 Then VBLibrary.VB6FileMethods.FileClose6(intArquivo)
        Resume Fim_Importa
        Resume
    End Sub
    ''' <summary>
    ''' SAI unloads the form and EDITA opens the file chooser. Any error is reported, and the mouse
    ''' pointer is reset on the way out.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo Erro_Barra

        Dim Botao_Tool As Object = Button.Key

        Select Case Botao_Tool
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"
                Call sBuscaArquivo()

        End Select

Saida_Barra:

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub

Erro_Barra:

        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Saida_Barra

    End Sub
    ''' <summary>
    ''' Prepares the database class and connection of oCPonto, which GravaOcorrenciaRALLELIX and
    ''' LimpaOcorrencias later use.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Call CR77Lib.CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = L_LIB.A_Priv.IMPARQAFD
        Call CRTBAR1.CR_SetBarra("0100000")
        With oCPonto
            .BDClasse = HSIS.BDClasse
            Call SetaConexao(.BDConexao)
        End With
    End Sub

    ''' <summary>
    ''' Releases oCPonto; errors are ignored so the form still closes.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        oCPonto = Nothing
        Call CR77Lib.CR_s77SetLeftPos(Me, 1)
    End Sub
    ''' <summary>
    ''' Returns True only when no problem was logged for any line. The first pass only counts lines
    ''' into Acumula, and its progress cycles from 1 to 100 and back to 0 because the total is not
    ''' yet known. Data problems are logged and the loop continues, so one run lists them all, but a
    ''' runtime error stops at that line.
    ''' </summary>
    Public Function fValidaArquivo() As Boolean

        On Error GoTo Erro_Trata

        Dim iPCt As Integer
        Dim iPrBar As Single ' Percentual de cada lançamento
        Dim lngtot As Integer
        Dim strMatr As String
        Dim iFili As Short
        Dim lngMatr As Integer
        Dim strEmp As String
        Dim rsRec As ADODB.Recordset
        Dim strSQL As String
        Dim intPos As Short
        Dim strTexto As String
        Dim intMatrExt As Integer
        Dim strEmpresa As String
        Dim iFiliRH As Short
        Dim strCodAgrupMatr As String
        Dim cData As Object
        Dim oCadPes As o77CadPessoa
        Dim linha As String
        Dim intCodPessoa As Integer
        Dim strSetor As String
        Dim sCodEvento As String
        Dim dblValor As Double
        Dim colLimpa As New Collection

        oCadPes = New o77CadPessoa
        Acumula = 0
        With oCadPes
            Call SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        fValidaArquivo = True

        cData = VBLibrary.VB6FileMethods.FreeFile6(0)
        VBLibrary.VB6FileMethods.FileOpen6(CInt(cData), sArquivo, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        While Not VBLibrary.VB6FileMethods.EOF6(CInt(cData))
            Acumula += 1
            iPCt += 1
            If iPCt > 100 Then iPCt = 0
            linha = VBLibrary.VB6FileMethods.FileLineInput6(CInt(cData))
            oProgresso.CR_SetProgresso("Contagem de Registros", iPCt * 1)
        End While

        VBLibrary.VB6FileMethods.FileClose6(CInt(cData))

        iPrBar = 100 / Acumula

        iPCt = 0

        ' The second pass reopens the file under a fresh handle, since the counting pass closed
        ' the first one.
        cData = VBLibrary.VB6FileMethods.FreeFile6(0)
        VBLibrary.VB6FileMethods.FileOpen6(CInt(cData), sArquivo, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)

        If Acumula > 0 Then
            iPrBar = 100 / Acumula
        End If

        While Not VBLibrary.VB6FileMethods.EOF6(CInt(cData))

            linha = VBLibrary.VB6FileMethods.FileLineInput6(CInt(cData))
            iPCt = iPCt + 1
            oProgresso.CR_iTituloProcesso = "Validando arquivo de Importação" & " -> " & iPCt & "/" & Acumula
            oProgresso.CR_SetProgresso("", CShort(iPCt * iPrBar))
            intPos = InStr(1, linha, ";")
            intMatrExt = CInt(Trim(Mid(linha, 1, intPos - 1)))

            strSetor = Trim(Mid(linha, intPos + 1, InStr(intPos + 1, linha, ";") - (intPos + 1)))
            intPos = InStr(intPos + 1, linha, ";")
            strEmpresa = Trim(Mid(linha, intPos + 1, InStr(intPos + 1, linha, ";") - (intPos + 1)))
            intPos = InStr(intPos + 1, linha, ";")
            iFiliRH = CShort(Trim(Mid(linha, intPos + 1, InStr(intPos + 1, linha, ";") - (intPos + 1))))
            intPos = InStr(intPos + 1, linha, ";")
            ' Fields are split the same way as in cmdImporta_Click. Here the fifth field goes into
            ' strMatr and the sixth, the occurrence date, into strTexto.
            strMatr = Trim(Mid(linha, intPos + 1, InStr(intPos + 1, linha, ";") - (intPos + 1)))
            intPos = InStr(intPos + 1, linha, ";")
            strTexto = Trim(Mid(linha, intPos + 1, InStr(intPos + 1, linha, ";") - (intPos + 1)))
            intPos = InStr(intPos + 1, linha, ";")
            sCodEvento = Trim(Mid(linha, intPos + 1, InStr(intPos + 1, linha, ";") - (intPos + 1)))
            intPos = InStr(intPos + 1, linha, ";")
            dblValor = CDbl(Trim(Mid(linha, intPos + 1, 10)))

            strCodAgrupMatr = fBuscaCodAgrupMatr(strSetor)
            lngMatr = fBuscaCodPessoa(strEmpresa, Val(iFiliRH), strCodAgrupMatr, Val(intMatrExt))

            ' A result of 0 from fBuscaCodPessoa means no external registration matched.
            If lngMatr = 0 Then
                Call oResumo.CR_GravaTexto("Colaborador não encontrado - Linha: " & iPCt)
                fValidaArquivo = False
            End If

            If Not CR77Lib.oLib.CR_fIsDate(CStr(strTexto)) Then
                Call oResumo.CR_GravaTexto("* " & "Data mal formada: " & strTexto)
                fValidaArquivo = False
            End If

            ' The first test is positive when Di is after the date and the second is negative when
            ' Df is before it. For example, with Di 16/01 a date of 10/01 gives 6 and is rejected.
            If VBLibrary.VB6VariantMethods.DateDiff6("d", strTexto, Di, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Or VBLibrary.VB6VariantMethods.DateDiff6("d", strTexto, Df, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                Call oResumo.CR_GravaTexto("* " & "Marcação fora do período: " & strTexto)
                fValidaArquivo = False
            End If

            With oCadPes
                ' The PIS is fetched for the resolved person and checked with BuscaPIS. This also
                ' runs when the person was not found, with code 0.
                If .BuscaPIS(CR77Lib.oModObj.CR_fBuscaPIS(lngMatr)) Is Nothing Then
                    Call oResumo.CR_GravaTexto("* " & "PIS inexistente: " & CR77Lib.oModObj.CR_fBuscaPIS(lngMatr))
                    fValidaArquivo = False
                Else

                    ' Clearing is queued here, line by line, and runs only once the whole file is valid.
                    ' It runs once for each line that has a valid PIS, so a person with several
                    ' lines is cleared again each time.
                    If chkLimpaTudo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                        ' Each queued entry holds the fifth field as an integer and the resolved
                        ' person code.
                        colLimpa.Add(New Object() {CInt(strMatr), lngMatr})
                    End If

                End If
            End With
        End While

        VBLibrary.VB6FileMethods.FileClose6(CInt(cData))

        ' Clearing happens only after the whole file has passed, so a file with any logged problem
        ' leaves existing occurrences untouched.
        If fValidaArquivo Then
            For Each vItem As Object In colLimpa
                oCPonto.LimpaOcorrencias(CInt(vItem(0)), CInt(vItem(1)), 1, 31)
            Next
        End If

        oProgresso.CR_Termina()

        Exit Function
Erro_Trata:

        ' Error 5, as raised when a separator is missing, is logged as incomplete line data; any
        ' other error is shown in a message box. Either way the file is closed and False is
        ' returned without reading further lines.
        If Err.Number = 5 Then
            Call oResumo.CR_GravaTexto("Dados para importação incompletos na linha " & iPCt)
            fValidaArquivo = False
        Else
            VBLibrary.VB6Methods.MsgBox6(Err.Number & " - " & ErrorToString(), MsgBoxStyle.Critical, "Importação TimeSheet(fValidaArquivo)")
            fValidaArquivo = False
        End If

        VBLibrary.VB6FileMethods.FileClose6(CInt(cData))
        oProgresso.CR_Termina()


    End Function
    ''' <summary>
    ''' Maps a person-type code to its registration grouping code from TIPO_PESSOA. An unknown code
    ''' shows a message and returns "01". On a query error, the function returns "" unless
    ''' CR_TrataErros answers 5, which resumes at the next statement.
    ''' </summary>
    Public Function fBuscaCodAgrupMatr(ByVal TpPessoa As String) As String

        Dim rsRec As ADODB.Recordset
        Dim strSQL As String

        On Error GoTo Erro_CodigoGrupo

5:      strSQL = "SELECT tppCodAgrupMatr"
6:      strSQL = strSQL & " FROM "
7:      strSQL = strSQL & "TIPO_PESSOA"
8:      strSQL = strSQL & " WHERE "
        ' The code is upper-cased and its single quotes are doubled before it goes inside the SQL
        ' literal.
        strSQL = strSQL & "tppCodTipoPessoa = '" & Replace(UCase(TpPessoa), "'", "''") & "'"

        rsRec = HSIS.BDConexao.Execute(strSQL, , 0)

        If rsRec.EOF Then
            VBLibrary.VB6Methods.MsgBox6("Não existe este tipo de pessoa cadastrado. Assumindo 'MM'.", MsgBoxStyle.Critical, UCase(TpPessoa))
            fBuscaCodAgrupMatr = "01"
        Else
            fBuscaCodAgrupMatr = CStr(rsRec.Fields("tppCodAgrupMatr").Value)
        End If

Busca_EmpresaFim:

        ' rsRec is tested because an error before Execute returns leaves it Nothing.
        If Not rsRec Is Nothing Then
            rsRec.Close()
        End If

        rsRec = Nothing
        Exit Function

Erro_CodigoGrupo:

        Dim iRetorno As Short
2:      iRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "fBuscaCodAgrupMatr")
3:

        If iRetorno = 5 Then
            Resume Next
        End If

        fBuscaCodAgrupMatr = ""

        Resume Busca_EmpresaFim

    End Function

    ''' <summary>
    ''' Returns the internal person code for a company, branch, grouping and external registration,
    ''' considering only rows with mteCandidato 0. It returns 0 when no row matches or when a query
    ''' error is handled without resuming.
    ''' </summary>
    Public Function fBuscaCodPessoa(ByVal pCodEmpresa As String, ByVal PNroFilial As Short, ByVal pCodAgrup As String, ByVal pMatricula As Integer) As Integer

        Dim rsRec As ADODB.Recordset
        Dim strSQL As String

        On Error GoTo Erro_CodPesso

9:      strSQL = "SELECT mteCodPessoa"
10:     strSQL = strSQL & " FROM "
11:     strSQL = strSQL & "MATRICULA_EXTERNA"
12:     strSQL = strSQL & " WHERE "
        strSQL = strSQL & "mteCodEmpresa = '" & Replace(pCodEmpresa, "'", "''") & "'"
13:     strSQL = strSQL & " AND "
        ' When P_InsNumMatr is 1, the branch is always queried as 0, so the branch given by the
        ' caller does not narrow the match.
        strSQL = strSQL & "mteNroFilialChave = " & If(CR77Lib.P_InsNumMatr = 1, 0, PNroFilial)
14:     strSQL = strSQL & " AND "
        strSQL = strSQL & "mteCodAgrupMatr = '" & Replace(pCodAgrup, "'", "''") & "'"
15:     strSQL = strSQL & " AND "
        strSQL = strSQL & "mteCandidato = 0"
16:     strSQL = strSQL & " AND "
17:     strSQL = strSQL & "mteNroMatrExterno = " & Val(pMatricula)

        rsRec = HSIS.BDConexao.Execute(strSQL, , 0)

        If rsRec.EOF Then
            fBuscaCodPessoa = 0
        Else
            fBuscaCodPessoa = CInt(rsRec.Fields("mteCodPessoa").Value)

        End If
Fim_CodPessoa:

        If Not rsRec Is Nothing Then
            rsRec.Close()
        End If
        rsRec = Nothing

        Exit Function

Erro_CodPesso:

        Dim iRetorno As Short
1:
2:      iRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "fBuscaCodPessoa")
3:

        ' An answer of 5 from CR_TrataErros resumes at the statement after the failing one; any
        ' other answer returns 0 and closes the recordset.
        If iRetorno = 5 Then
            Resume Next
        End If

        fBuscaCodPessoa = 0

        Resume Fim_CodPessoa

    End Function
End Class
