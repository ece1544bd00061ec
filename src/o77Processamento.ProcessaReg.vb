' Runs the punch-processing pass for one competence. It selects employees by badge range,
' registration range or an explicit person list. For each employee it rebuilds the per-day state
' through the class's helper methods, then reads that person's clock punches from CPA_AFD_TR3 in
' date and time order and matches each punch to the first Tln window whose absolute-minute range
' contains it, storing the time in a slot of the per-day DPP array and passing it to
' sGravaAFDTTR2. Afterwards, a digit pattern built from each day's Ctrl values selects a
' rearrangement that shifts times into the main entry/exit slots and reports every move through
' oAFDMgr.AFDTAlteraMarcacaoTR2, and only then does sSomaJornada total the days. The steps share
' class-level state (REG, DPP, Tln, HHs, oPeriodo, mDataInicio and others), so sMontaPeriodo must
' run before any oPeriodo.GetIndice call, and the per-person builders must run before that
' person's punches are read.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Imports VBLibrary.VB6ArrayMethods
Imports CtrPto.o77Processamento.TD_DiaEditado
Partial Friend Class o77Processamento

    ''' <summary>
    ''' pCompetencia is copied into REG.Competencia and is later read as a year-month number. The
    ''' CST0114/CST0288 path takes its first four characters as the year and its last two as the
    ''' month, so 202403 is read as March 2024.
    ''' </summary>
    Public Sub ProcessaReg(pCompetencia As Integer)

        ''Verifica os horários e as marcações da pessoa,
        ''em todo o período, e gera o espelho para
        ''a competência expecificada.

        On Error GoTo Trata_Erro

        ' rs1 holds lookups of the previous day's stored punches in CPA_IMAGEM_PONTO. It can be
        ' opened several times for one punch, and the proximo tail closes it before the next row.
        Dim rs1 As Recordset
        ' rs2 holds the current employee's punch rows. It is closed and replaced for each
        ' employee, and its Field objects are bound again each time.
        Dim rs2 As Recordset
        ' rs first holds the single-row employee count and is then reused for the employee list
        ' that drives the outer loop.
        Dim rs As Recordset
        ' rs3 is read once to fill JornadaDia and is released before the employee loop starts.
        Dim rs3 As Recordset
        Dim oCadEscNew As New o77CadEscalaNew
        ' Replaced for each placed punch by the HHs entry of that punch's day; only its CodigoCJEF
        ' is read here.
        Dim oHor3 As New o77Horario
        Dim oHorComp As New o77Horario
        Dim oPilha As New o77ObjPilha
        Dim strSQL As String = ""
        Dim sSQL As String = ""
        Dim LI As Integer
        Dim sData As String = ""
        Dim dr As String = ""
        Dim blnM As Boolean
        Dim bED As Boolean
        Dim sAUX As String = ""
        ' Absolute minute, counted from the start of the period, of the previous punch row. It is
        ' 0 before the first row and is compared with the current row by fMarcacaoDuplicada.
        Dim lMinutos As Integer
        ' Minute of day of the current punch. While the punch is being placed, 00:00 is held as
        ' 1440, and it goes back to 0 in the proximo tail.
        Dim lC As Integer
        ' Absolute minute of the current punch: minute of day plus 1440 for each day after the
        ' first. Timeline windows are compared in this unit.
        Dim lIncrMinutos As Integer
        ' When set, the punch block for the employee is skipped. It is set for an employee without
        ' a schedule code, without punch rows, or whose record lookup failed.
        Dim bSemHorario As Boolean
        Dim sDataproximoPeriodo As String = ""
        Dim lCont As Integer
        ' Percentage that each employee row adds to the Progresso event, computed from the
        ' employee count.
        Dim nPercentFaltaReal As Double
        Dim i As Short
        Dim Status As Short
        ' Used from 1 to 31 as the day index of the period. An entry holds that day's date until a
        ' punch lands on the day, so entries still set after the punch loop are the days that got
        ' no punch.
        Dim ArrayDataReferencia(32) As String
        Dim strCtrl As String = ""
        Dim lPtr2 As Short
        ' Makes the CST0288 fVerificaDiaAnterior check run at most once per employee.
        Dim bVerificouDiaAnterior As Boolean
        ' Set once a first-day or out-of-period punch has been accepted as not already stored for
        ' the previous day. After that, further out-of-period punches are dropped and first-day
        ' punches are no longer compared with the previous day's times. It is reset for each
        ' employee.
        Dim bJaTrocouAbs As Boolean
        ' Records that mDataInicio was moved back one day for the punch query, so it can be moved
        ' forward again right after the query runs.
        Dim bRecuouInicio As Boolean
        Dim TextoUnir As String = ""
        Dim lRef As Short
        ' First receives the result of a possible error display, then serves as the JornadaDia row
        ' counter.
        Dim iOper As Short
        Dim AFDTR3 As New o77AFDTR3

        'campos do recordset de colaboradores
        Dim fldC1 As Field
        ' fldC1 to fldC6 follow the employee query's select order: person code, contract start,
        ' company, schedule code, union code and person type.
        Dim fldC2 As Field
        Dim fldC3 As Field
        Dim fldC4 As Field
        Dim fldC5 As Field
        Dim fldC6 As Field
        'campos do recordset de marcações
        Dim fldPontoWeb As Field
        ' fldPontoWeb to fldNroRep follow the punch query's select order: PontoWEB, Desconsidera,
        ' HoraMarcacao, DataMarcacao and NroFabricaREP.
        Dim fldDesconsidera As Field
        Dim fldHora As Field
        Dim fldData As Field
        Dim fldNroRep As Field

        'sempre cria objeto para poder alimentar sFolha
        oCadMov = New o77CadMovimentoApurado

        ' A fresh TR2 writer and log manager are created on every call, so neither keeps anything
        ' from a previous run.
        oAFDTTR2 = New o77AFDTTR2
        oResPto = New CRResMgr80.CRGerenciadorResumos

        'zera array HH
        HHs = New Collection

        ' Preconditions: oParam must be set, mCnx must exist, and the database type must not be
        ' crSemBanco. Each failure raises its own number tagged with ctErr, which Trata_Erro
        ' passes on to the caller.
        If oParam Is Nothing Then Err.Raise(968, "o77Processamento:ProcessaReg", , ctErr)

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77Processamento:ProcessaReg", , ctErr)
        End If

        If mTipoBanco = crEnumTipoBanco.crSemBanco Then
            Err.Raise(1020, "o77Processamento:ProcessaReg", , ctErr)
        End If

        'Configura objeto para grava passado como parametro
        With oCadMov
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With oCadPess
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With oCadEscNew
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
            .CodEmpresa = HSIS.CodEmpresa
        End With

        With oCadHor
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        With oAFDMgr
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        ' The log is a text file in the temporary directory named PontoLog followed by sTimer. The
        ' CR_GravaTexto calls in this method write into it, and CR_ExibeResumo shows it at the
        ' end.
        With oResPto
            .CR_DirTemp = HSIS.DiretorioTemp
            .CR_NomeArquivo = "PontoLog" & sTimer
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.CR_RESFORMATTXT
            .CR_NroEstacao = HSIS.NroEstacao
        End With
        '
        Err.Clear()

        ' IUP stays -1 until the first employee row sets it, and lCont counts employee rows from
        ' zero.
        REG.Competencia = pCompetencia
        REG.IUP = -1
        lCont = 0

        Call sCarregaRubricas()

        ' sMontaPeriodo must run before the GetIndice calls below, which map dates of the built
        ' period to day indices.
        sMontaPeriodo()

        ' IndInicio and IndFim are the indices of the selected start and end dates inside the
        ' period.
        REG.IndInicio = oPeriodo.GetIndice(mDataInicio)
        REG.IndFim = oPeriodo.GetIndice(mDataTermino)
        REG.IdentificaPosicao = mDesabilitaIdentPosicao

        ' The day after the end date becomes the upper date bound of each punch query, so punches
        ' dated on that day are read as well. The GetIndice call on it keeps no result.
        sDataproximoPeriodo = DateAdd6("d", 1, mDataTermino) 'caso colab inicie contratação proximo período

        oPeriodo.GetIndice(sDataproximoPeriodo)

        ' oAFDMgr needs the competence before BuscaAFDTR1. The factory number returned there is
        ' copied to the TR2 writer.
        oAFDMgr.Competencia = REG.Competencia

        oAFDTR1 = oAFDMgr.BuscaAFDTR1()
        oAFDTTR2.NroFabREP = oAFDTR1.NroFabREP

        ' Every log write in this method is skipped when gsCommand contains /S, and so is the
        ' summary display at SAIDA.
        If InStr(gsCommand, "/S") = 0 Then
            oResPto.CR_GravaTexto("* ----------------- Seleção -------------------")
            oResPto.CR_GravaTexto("* Competência: " & REG.Competencia)
            oResPto.CR_GravaTexto("* Período: " & mDataInicio & " a " & mDataTermino)
        End If

        ' A badge range is turned into a registration range. The start badge supplies the start
        ' registration, branch and grouping used in the employee filter, and an unknown start
        ' badge ends the run through SAIDA.
        If mCrachaInicial > 0 Then

            oPessoa = oCadPess.BuscaCracha(mCrachaInicial)

            If oPessoa.CodPessoa <> 0 Then
                mMatrInicial = oPessoa.Matricula
                mNroFilial = oPessoa.NroFilial
                mCodAgrupMatr = oPessoa.CodAgrupMatriculas
            Else
                If InStr(gsCommand, "/S") = 0 Then
                    oResPto.CR_GravaTexto("* Cracha inexistente: " & mCrachaInicial)

                    GoTo SAIDA
                Else
                    GoTo SAIDA
                End If
            End If

            ' With a distinct end badge, its registration becomes the upper bound. If that badge
            ' is unknown, only a log line is written and mMatrFinal keeps whatever value it
            ' already had. Without an end badge, or with the same one, the range covers a single
            ' registration.
            If mCrachaFinal > 0 And mCrachaFinal <> mCrachaInicial Then
                oPessoa = oCadPess.BuscaCracha(mCrachaFinal)

                If oPessoa.CodPessoa <> 0 Then
                    mMatrFinal = oPessoa.Matricula
                Else
                    If InStr(gsCommand, "/S") = 0 Then
                        oResPto.CR_GravaTexto("* Cracha inexistente: " & mCrachaFinal)

                    End If
                End If
            Else
                mMatrFinal = mMatrInicial
            End If
        End If


        ' The filter lines are logged only when a start registration or a person list is set; the
        ' start time is always logged.
        If InStr(gsCommand, "/S") = 0 Then
            If mMatrInicial > 0 Then
                If mMatrInicial > 0 Then
                    oResPto.CR_GravaTexto("* Matricula inicial: " & mMatrInicial)
                    oResPto.CR_GravaTexto("* Matricula final  : " & mMatrFinal)
                Else
                    oResPto.CR_GravaTexto("* Matriculas: todas")
                End If

                If mNroFilial = 0 Then
                    oResPto.CR_GravaTexto("* Filial: não selecionada")
                Else
                    oResPto.CR_GravaTexto("* Filial: " & Format6(mNroFilial, "000#"))
                End If

                If mCodLotacao = "" Then
                    oResPto.CR_GravaTexto("* Lotação: não selecionada")
                Else
                    oResPto.CR_GravaTexto("* Lotação: " & mCodLotacao)
                End If
            ElseIf mListaCodPessoa <> "" Then
                oResPto.CR_GravaTexto("* Matriculas: Conforme filtros selecionados")
            End If
            oResPto.CR_GravaTexto("* Hora Inicio: " & TimeOfDay)
            oResPto.CR_GravaTexto("* --------------------------------------------")
        End If


        ' Counts the same employees that the list query below returns. The two WHERE clauses must
        ' stay identical, or the progress percentage will not end at 100.
        strSql = "SELECT COUNT(pfiCodPessoa) AS T "
        strSql = strSql & " FROM PESSOA_FISICA PF,PESSOA_FUNC FU,CPA_PESSOA PC,MATRICULA_EXTERNA MTE, PESSOA_FIS_FUNC PFF, PESSOA_PESS"
        strSql = strSql & " WHERE PF.pfiCodPessoa=FU.pfuCodPessoa"
        strSql = strSql & " AND PF.pfiCodPessoa=MTE.mteCodPessoa"
        strSql = strSql & " AND PF.pfiCodPessoa=PFF.pffCodPessoa"
        strSql = strSql & " AND PF.pfiCodPessoa=PC.CodPessoa"
        strSql = strSql & " AND PF.pfiCodPessoa=pesCodPessoa"
        strSql = strSql & " AND FU.pfuDtInicioContrato <= " & oLib.CR_FormatData(mDataTermino, HSIS.BDClasse)
        strSql = strSql & " AND MTE.mteUltSituacao<>'3'"
        strSql = strSql & " AND PC.VIP=0"
        ' Single quotes in the company code are doubled so the value can sit inside a SQL string
        ' literal.
        strSql = strSql & " AND MTE.mteCodEmpresa = '" & Replace("" & mCodEmpresa, "'", "''") & "'"

        '
        If mMatrInicial > 0 Then
            ' A registration range takes precedence over the person list; the list is used only
            ' when no start registration is set.
            strSql = strSql & " AND MTE.mteCodAgrupMatr='" & Replace("" & mCodAgrupMatr, "'", "''") & "'"
            strSql = strSql & " AND MTE.mteNroFilial=" & mNroFilial
            strSql = strSql & " AND MTE.mteNroMatrExterno>=" & mMatrInicial
            strSql = strSql & " AND MTE.mteNroMatrExterno<=" & mMatrFinal
        ElseIf mListaCodPessoa <> "" Then
            strSql = strSql & " AND PF.pfiCodPessoa in (" & mListaCodPessoa & ")"
        End If

        ' Appends the access-restriction clause for the company, applied to the branch and lotação
        ' columns.
        strSql = strSql & CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)

        ' The query text goes through oSQL.CR_Traduz, and only its generated text (CR_SQLGerado)
        ' is executed. A translation failure raises 1019 with the message and the generated text.
        If oSQL.CR_Traduz(strSql, True) Then
            rs = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, "o77Processamento:ProcessaReg", oSQL.CR_MsgErro & vbCrLf & oSQL.CR_SQLGerado, ctErr)
        End If

        ' The count is read as "0" & T. A null count becomes "0" and equals zero, while a count of
        ' 5 becomes "05", which compares as 5 and is not zero.
        If 0 & rs!t = 0 Then
            If InStr(gsCommand, "/S") = 0 Then
                oResPto.CR_GravaTexto("* Nenhum colaborador selecionado")
            End If
            rs.Close()

        Else

            '
            nPercentFaltaReal = 100 / CInt(rs!t)


            ' The factor computed above is 100 divided by the count. With 3 employees it is 33.33,
            ' and Progresso later reports CShort(lCont × factor), which gives 33, 67 and 100.
            rs.Close()

            ' Same joins and filters as the count, now returning the per-employee fields, ordered
            ' by schedule code.
            strSql = "SELECT PF.pfiCodPessoa, FU.pfuDtInicioContrato,MTE.mteCodEmpresa,PFF.pffCodHorario, pff.pffCodSindicato, pesTipoPessoa "
            strSql = strSql & " FROM PESSOA_FISICA PF,PESSOA_FUNC FU,CPA_PESSOA PC,MATRICULA_EXTERNA MTE, PESSOA_FIS_FUNC PFF, PESSOA_PESS"
            strSql = strSql & " WHERE PF.pfiCodPessoa=FU.pfuCodPessoa"
            strSql = strSql & " AND PF.pfiCodPessoa=MTE.mteCodPessoa"
            strSql = strSql & " AND PF.pfiCodPessoa=PFF.pffCodPessoa"
            strSql = strSql & " AND PF.pfiCodPessoa=PC.CodPessoa"
            strSql = strSql & " AND PF.pfiCodPessoa=pesCodPessoa"
            strSql = strSql & " AND FU.pfuDtInicioContrato <= " & oLib.CR_FormatData(mDataTermino, HSIS.BDClasse)
            strSql = strSql & " AND MTE.mteUltSituacao<>'3'"
            strSql = strSql & " AND PC.VIP=0"
            strSql = strSql & " AND MTE.mteCodEmpresa = '" & Replace("" & mCodEmpresa, "'", "''") & "'"

            '
            If mMatrInicial > 0 Then
                strSql = strSql & " AND MTE.mteCodAgrupMatr='" & Replace("" & mCodAgrupMatr, "'", "''") & "'"
                strSql = strSql & " AND MTE.mteNroFilial=" & mNroFilial
                strSql = strSql & " AND MTE.mteNroMatrExterno>=" & mMatrInicial
                strSql = strSql & " AND MTE.mteNroMatrExterno<=" & mMatrFinal
            ElseIf mListaCodPessoa <> "" Then
                strSql = strSql & " AND PF.pfiCodPessoa in (" & mListaCodPessoa & ")"
            End If
            strSql = strSql & CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)
            strSql = strSql & " ORDER BY PFF.pffCodHorario"
            If oSQL.CR_Traduz(strSql, True) Then
                rs = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
            Else
                Err.Raise(1019, "o77Processamento:ProcessaReg", oSQL.CR_MsgErro & vbCrLf & oSQL.CR_SQLGerado, ctErr)
            End If

            'Monta referências para acesso aos campos do recordset (optimização)
            fldC1 = rs.Fields(0)
            ' Each Field is taken once; reading .Value returns the column of the row the cursor is
            ' on, so rs.MoveNext is enough to advance all six.
            fldC2 = rs.Fields(1)
            fldC3 = rs.Fields(2)
            fldC4 = rs.Fields(3)
            fldC5 = rs.Fields(4)
            fldC6 = rs.Fields(5)


            ' Loads the CPA_HORARIO_JORNADA rows whose CodEmpHorario equals P_EmpHorar into
            ' JornadaDia once per run, before the employee loop.
            strSQL = " SELECT CodHorario, Ciclo, DiaSemana, Turno1Inicio, Turno1Fim, Turno2Inicio, Turno2Fim, Folga, DispensaCalendario FROM CPA_HORARIO_JORNADA "
            strSQL = strSQL & " WHERE CodEmpHorario = $[" & P_EmpHorar & "]"


            ' Here a translation failure is shown through oErr.CR_ExibeErros instead of being
            ' raised.
            If oSQL.CR_Traduz(strSQL, False) Then
                rs3 = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
            Else
                iOper = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbCrLf & oSQL.CR_SQLGerado, 16, "Método: sMontaJornadaNew", 0)
            End If

            ' JornadaDia is filled from index 1 and grows by one element per row through ReDim
            ' Preserve; this loop does not write element 0.
            iOper = 0
            While rs3.EOF = False
                iOper = iOper + 1
                ReDim Preserve JornadaDia(iOper) ' próximo acesso

                JornadaDia(iOper).CodHorario = rs3!CodHorario
                JornadaDia(iOper).Ciclo = rs3!Ciclo
                JornadaDia(iOper).DiaSemana = rs3!DiaSemana
                JornadaDia(iOper).T1Inicio = rs3!Turno1Inicio
                JornadaDia(iOper).T1Fim = rs3!Turno1Fim
                JornadaDia(iOper).T2Inicio = rs3!Turno2Inicio
                JornadaDia(iOper).T2Fim = rs3!Turno2Fim
                JornadaDia(iOper).Folga = rs3!Folga
                ' Val("0" & value) turns a null or empty flag into 0, while "1" becomes "01" and
                ' gives 1.
                JornadaDia(iOper).DispensaCalendario = Val("0" & rs3!DispensaCalendario)

                rs3.MoveNext()
            End While

            rs3.Close()
            rs3 = Nothing

            ' One pass per employee row. The loop ends at the end of the list, or earlier when an
            ' interruption or a failed lookup calls Exit Do.
            Do While rs.EOF = False
                ' A pending interruption (mInterrompe) is checked only in interactive runs, and
                ' the stop is recorded through oAudit.
                If bProcessamentoAutomatico = False Then
                    If mInterrompe Then
                        If InStr(gsCommand, "/S") = 0 Then
                            oResPto.CR_GravaTexto("* Processamento interrompido!")
                        End If
                        oAudit.CR_Registra("Processamento das marcações interrompido pelo usuário")
                        Exit Do
                    End If

                End If

                ' lCont counts every employee row reached, including those skipped later, so
                ' progress keeps moving toward 100.
                lCont = lCont + 1
                '
                bSemHorario = False
                ' Per-person values are cleared first, so a failed lookup does not leave the
                ' previous person's schedule code or PIS in REG.
                REG.CodHorario = ""
                REG.PIS = ""
                bED = False
                '
                REG.IUP = fldC1.Value
                ' REG.IUP is the person code used by the lookups below; DataAdmin is the contract
                ' start formatted as dd/mm/yyyy.
                REG.CodEmpresa = fldC3.Value
                REG.DataAdmin = Format6(fldC2.Value, "dd/mm/yyyy")
                REG.Sindicato = fldC5.Value
                REG.TpPes = fldC6.Value

                '
                oPessoa = oCadPess.BuscaPessoa(REG.IUP)

                ' A CodPessoa of 0 from BuscaPessoa is treated as person not found.
                If oPessoa.CodPessoa <> 0 Then

                    REG.Cracha = oPessoa.Cracha
                    REG.PIS = oPessoa.NroPIS
                    REG.Matricula = oPessoa.Matricula
                    REG.TipoHorario = oPessoa.TipoHorario
                    REG.TipoMarcacao = oPessoa.TipoMarcacao
                    '
                    REG.MarcaIntervalo = If(oPessoa.MarcaIntervalo = 1, True, False)
                    REG.QHMensal = oPessoa.Horario.CHMensal
                    REG.RegraOIT = oModObj.CR_f77RegraOIT(REG.IUP, 0)
                    ' A zero monthly hour load on the schedule defaults to 220.
                    If REG.QHMensal = 0 Then REG.QHMensal = 220
                    REG.CodLotacao = oPessoa.CodLotacao

                    ' Without a schedule code nothing is computed for the person. bSemHorario
                    ' skips the punch block, but Progresso is still raised.
                    If oPessoa.Horario.CodHorario = "" Then
                        If InStr(gsCommand, "/S") = 0 Then
                            oResPto.CR_GravaTexto("* Colaborador [crachá: " & REG.Cracha & "],[Matrícula: " & oPessoa.Matricula & "] sem Horário")
                        End If
                        bSemHorario = True
                    Else
                        REG.CodHorario = oPessoa.Horario.CodHorario

                        If bProcessamentoAutomatico = False Then
                            '
                            If mInterrompe Then
                                If InStr(gsCommand, "/S") = 0 Then
                                    oResPto.CR_GravaTexto("* Processamento interrompido! Matricula:" & oPessoa.Matricula)
                                    Exit Do
                                Else
                                    Exit Do
                                End If
                            End If
                        End If

                        ' These builders run for each person before the punch query. The punch
                        ' loop below reads DPP, HHs and Tln, so they must be current for this
                        ' person before the loop starts.
                        sCarregaHistorico()

                        'pega os parametros específicos por sindicato
                        Call L_LIB.CR_f77GetParamPontoSind(oPessoa.CodSindicato)


                        sMontaCalendario()
                        sMontaJornadasNew()
                        sMontaEscalaNew()

                        sFeriadosFilial(oPessoa.NroFilial)

                        '
                        sGeraHistDisciplinares()
                        '
                        sDiaPonte()

                        ' The lotação history is loaded only when TipoAbragOcor is 2.
                        If L_LIB.oRegParam.TipoAbragOcor = 2 Then sHistoricoLotacao()

                        ' Monta time line
                        sMontaTimeLine()

                        sCarregaHistoricoSindicato()

                        ' With mDesfazDigitadas = 0, typed punches for the period are inserted and
                        ' the edited days are loaded. With 1, both steps are skipped and the
                        ' period's TR2 records are cleared later through AFDTLimpaTR2.
                        If mDesfazDigitadas = 0 Then
                            sInsereDigitadas(mDataInicio, mDataTermino)
                        End If
                        '
                        DiaEditado = New List(Of TD_DiaEditado)
                        If mDesfazDigitadas = 0 Then
                            DiaEditado = fDiaEditado()
                        End If


                        'apaga as inconsistencias geradas devido a pre-assinalação feita online
                        If HSIS.CustomID = "CST0095" Then
                            'apaga trocas devidas a afastamentos/ferias/horario off/declaraçao
                            sSQL = "Delete from CPA_MIRA where CodPessoa = " & REG.IUP
                            ' Rows are deleted from the period start through one day after the
                            ' period end, then rebuilt from DPP.
                            sSQL = sSQL & " and Data >= " & oLib.CR_fFormatData(oPeriodo.DataInicio, HSIS.BDClasse)
                            sSQL = sSQL & " and Data <= " & oLib.CR_fFormatData(DateAdd6("d", 1, oPeriodo.DataTermino), HSIS.BDClasse)
                            HSIS.BDConexao.Execute(sSQL)
                            'insere datas de turnos de folga que nao possuem marcações
                            For i = 1 To DPP(0).Cont
                                ' A date is inserted for each day flagged neither Util nor
                                ' Compensado.
                                If DPP(i).Util = False And DPP(i).Compensado = False Then
                                    sSQL = "Insert into CPA_MIRA values (" & REG.IUP & "," & oLib.CR_fFormatData(DPP(i).Data, HSIS.BDClasse) & ")"
                                    HSIS.BDConexao.Execute(sSQL)
                                End If
                            Next i
                            ' After the inserts, the last DPP entry loses its date and DPP(0).Cont
                            ' drops by one, so the code after this point sees one day fewer.
                            DPP(DPP(0).Cont).Data = ""
                            DPP(0).Cont -= 1
                        End If
                        '
                        If Not IsNothing(rs2) Then rs2.Close()
                        ' The previous employee's rs2 is closed before the new punch query opens.
                        rs2 = Nothing
                        strSQL = "SELECT M.PontoWEB, M.Desconsidera, M.HoraMarcacao, M.DataMarcacao, M.NroFabricaREP"
                        strSQL = strSQL & " FROM CPA_AFD_TR3 M"
                        strSQL = strSQL & " WHERE M.NroPIS = $[" & REG.PIS & "]"

                        ' For CST0114, and for CST0288 when DPP(3).E1 or DPP(1).E1 is 1, the
                        ' competence bound opens one month earlier. For example, 202403 becomes
                        ' 01/03/2024, minus one month is 01/02/2024, formatted as 202402; 202401
                        ' gives 202312.
                        If (HSIS.CustomID = "CST0114") Or (HSIS.CustomID = "CST0288" And (DPP(3).E1 = 1 Or DPP(1).E1 = 1)) Then
                            strSQL = strSQL & " AND M.Competencia >= %" & Format6(DateAdd6("m", -1, CDate6("01/" & Right(REG.Competencia, 2) & "/" & Left(REG.Competencia, 4))), "YYYYMM")
                        Else
                            strSQL = strSQL & " AND M.Competencia >= %" & REG.Competencia

                        End If
                        '
                        bRecuouInicio = False
                        ' When the contract starts after the period start, punches are read from
                        ' the contract start and the one-day widening below does not apply.
                        If CDate6(REG.DataAdmin) > CDate6(mDataInicio) Then
                            strSQL = strSQL & " AND M.DataMarcacao >= @" & REG.DataAdmin
                        Else
                            If (HSIS.CustomID = "CST0114") Or (HSIS.CustomID = "CST0288" And (DPP(3).E1 = 1 Or DPP(1).E1 = 1)) Then
                                ' Under the same condition, the lower date bound opens one day
                                ' earlier by changing mDataInicio itself. After the query runs,
                                ' that day is added back.
                                mDataInicio = DateAdd6("d", -1, mDataInicio)
                                bRecuouInicio = True
                            End If
                            strSQL = strSQL & " AND M.DataMarcacao >= @" & mDataInicio
                        End If
                        ' The upper date bound is the day after the period end.
                        strSQL = strSQL & " AND M.DataMarcacao <= @" & sDataproximoPeriodo

                        ' For CST0221 and CST0280, the query keeps only rows of this person or
                        ' rows whose person code is 0 or null. Other installations filter by PIS
                        ' alone.
                        If (HSIS.CustomID = "CST0221" Or HSIS.CustomID = "CST0280") Then 'inclusão de cracha 0.
                            strSQL = strSQL & " AND (M.CodPessoa = %" & REG.IUP & " or (M.CodPessoa = %0 or M.CodPessoa is null))"
                        End If

                        ' The date-then-time order is required: duplicates are detected against
                        ' the previous row, and slots are filled in the order punches arrive.
                        strSQL = strSQL & " ORDER BY M.DataMarcacao, M.HoraMarcacao"
                        If oSQL.CR_Traduz(strSQL, False) Then
                            rs2 = mCnx.Execute(oSQL.CR_SQLGerado, , 0)
                        Else
                            Err.Raise(1019, "o77Processamento:ProcessaReg", oSQL.CR_MsgErro & vbCrLf & oSQL.CR_SQLGerado, ctErr)
                        End If

                        ' mDataInicio is restored right after the query runs, before it is used
                        ' for ArrayDataReferencia, AFDTLimpaTR2 and the justification query.
                        If bRecuouInicio Then
                            mDataInicio = DateAdd6("d", 1, mDataInicio)
                        End If

                        ' With no punch rows, undo mode still clears the period's TR2 records, and
                        ' sSomaJornada still runs before the person is marked to skip the punch
                        ' block.
                        If rs2.EOF Then
                            If InStr(gsCommand, "/S") = 0 Then
                                oResPto.CR_GravaTexto("* Sem dados de marcação. Matrícula:" & REG.Matricula)
                            End If
                            If mDesfazDigitadas = 1 Then
                                Call oAFDMgr.AFDTLimpaTR2(mDataInicio, mDataTermino, REG.PIS, 0)
                            End If
                            sSomaJornada()
                            bSemHorario = True

                        End If
                    End If
                Else
                    '
                    If InStr(gsCommand, "/S") = 0 Then
                        ' On a failed lookup, automatic runs stop the whole employee loop.
                        ' Interactive runs stop with a message only when an interruption is
                        ' pending; otherwise the person is skipped.
                        oResPto.CR_GravaTexto("* Erro na busca dos dados de pessoa(Matrícula:" & REG.Matricula & ")")
                    End If

                    '
                    If bProcessamentoAutomatico = True Then
                        bSemHorario = True
                        Exit Do
                    Else
                        If mInterrompe Then
                            MsgBox6(String.Format("Erro na busca dos dados de pessoa (Matrícula: {0})", REG.Matricula), MsgBoxStyle.Critical, "Processamento")
                            Exit Do
                        Else
                            bSemHorario = True
                        End If
                    End If
                    '
                End If

                ' Punch block, run only for a person with a schedule code and at least one punch
                ' row.
                If bSemHorario = False Then
                    ' rs2 is a new recordset for each person, so its Field objects are bound again
                    ' here.
                    fldPontoWeb = rs2.Fields(0)
                    fldDesconsidera = rs2.Fields(1)
                    fldHora = rs2.Fields(2)
                    fldData = rs2.Fields(3)
                    fldNroRep = rs2.Fields(4)
                    ' Per-person cursor state: DPPPtr is the current punch's day index and
                    ' lMinutos the previous row's absolute minute, 0 before the first row.
                    DPPPtr = 0
                    lMinutos = 0
                    lC = 0
                    bVerificouDiaAnterior = False
                    '
                    'assinalações memória para pode desfazer
                    If mDesfazDigitadas = 1 Then
                        'atualizar tabela digitadas tipooperacao = T, tipoalteracao = I
                        Call oAFDMgr.AFDTLimpaTR2(mDataInicio, mDataTermino, REG.PIS, 0)
                    End If


                    ' With mProcDesconsideradas = 1, the Desconsidera flag is cleared in the
                    ' database for this PIS and competence. In that mode, the loop below also
                    ' ignores the flag and treats flagged punches like any other.
                    If mProcDesconsideradas = 1 Then
                        strSQL = "Update CPA_AFD_TR3 set Desconsidera = 0 Where Competencia = " & REG.Competencia & " and NroPIS = '" & Replace("" & REG.PIS, "'", "''") & "'"
                        HSIS.BDConexao.Execute(strSQL)
                    End If

                    'inicializa datas de referência para todos os dias mês
                    For i = 1 To 31
                        ' Day i gets mDataInicio plus i - 1 days. With a start of 21/01, entry 1
                        ' is 21/01, entry 11 is 31/01 and entry 12 is 01/02. CodCJEF of the same
                        ' 31 days is reset alongside.
                        ArrayDataReferencia(i) = DateAdd6("d", i - 1, mDataInicio)

                        DPP(i).CodCJEF = 0

                    Next i

                    'inicializa controle de trocas de abs/folga no inicio do arquivo
                    bJaTrocouAbs = False

                    ' Each punch row is skipped, dropped, moved to day 1, recorded as disregarded
                    ' or offered to a timeline slot. Every path ends at the proximo tail.
                    Do While rs2.EOF = False
                        blnM = False
                        ' Rows with PontoWEB 2 take no slot and write nothing. The proximo tail
                        ' still runs for them, using the lC and DPPPtr left by the previous row.
                        If Val("" & fldPontoWeb.Value) = 2 Then

                        Else
                            dr = CDate6(fldData.Value)
                            ' GetIndice maps the punch date to its day index in the period; the
                            ' check below treats -1 as a date outside the period.
                            DPPPtr = oPeriodo.GetIndice(dr)
                            '
                            'tratamento especial:
                            'as marcações de saída de um dia devem pertencer ao dia anterior
                            'se nao existir marcações no dia anterior
                            If HSIS.CustomID = "CST0114" Or HSIS.CustomID = "CST0288" Then
                                ' An out-of-period punch is considered only when day 3 is flagged
                                ' Cruzada or the CST0288 E1 condition holds; otherwise it is
                                ' dropped.
                                If DPPPtr = -1 Then 'se marcação cair fora do período deve
                                    If DPP(3).Cruzada Or (HSIS.CustomID = "CST0288" And (DPP(3).E1 = 1 Or DPP(1).E1 = 1)) Then
                                        'só usa a marcação do dia anterior quando n existir marcação neste dia
                                        'verificar se já não se gravou a borda inicial
                                        sSQL = "Select * from CPA_IMAGEM_PONTO Where CodPessoa = " & REG.IUP
                                        sSQL = sSQL & " and DATAMARCADA = " & oLib.CR_fFormatData(DateAdd6("d", -1, DPP(1).Data), HSIS.BDClasse)
                                        ' The previous day's stored punches are read. The incoming
                                        ' time is dropped if it equals any of the twelve stored
                                        ' times, since that time is already recorded for that day.
                                        rs1 = HSIS.BDConexao.Execute(sSQL, , 0)
                                        If Not rs1.EOF And bJaTrocouAbs = False Then
                                            If rs1.Fields("T1Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T1Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T2Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T2Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("TEEntrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("TESaida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T4Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T4Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T5Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T5Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T6Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T6Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            Else
                                                'só muda o dia da marcação
                                                bJaTrocouAbs = True
                                                ' The punch is moved onto day 1. bED makes the first
                                                ' window tested, day 1 at T1Entrada, accept it
                                                ' whatever its time, and bJaTrocouAbs makes later
                                                ' out-of-period punches be dropped.
                                                bED = True

                                                DPPPtr = 1
                                            End If
                                        Else
                                            ' With no stored row for the previous day, or after a
                                            ' punch was already accepted, the out-of-period punch
                                            ' is dropped.
                                            GoTo proximo
                                        End If
                                    Else
                                        GoTo proximo
                                    End If
                                End If
                            End If

                            ' linha do dia do processamento
                            ArrayDataReferencia(DPPPtr) = ""
                            ' Blanking the day's ArrayDataReferencia entry above marks the day as
                            ' having a punch, so it is left out of the no-punch records written
                            ' after the loop.
                            DPP(DPPPtr).NroRep = "" & fldNroRep.Value 'Na leitura não havia codigo começando com zero
                            '
                            oHor3 = HHs.Item(DPP(DPPPtr).HHsPtr)
                            '
                            DPP(DPPPtr).CodCJEF = oHor3.CodigoCJEF


                            ' First-day punches are compared with the day before the period when
                            ' day 1, or day 3, is flagged Cruzada, so a time already stored for
                            ' the previous day is not placed again.
                            If DPPPtr = 1 Then
                                If DPP(3).Cruzada Then DPP(1).Cruzada = True
                                ' The loop runs at most twice. The first pass may set
                                ' DPP(1).Cruzada through fVerificaDiaAnterior (CST0288, day 1 not
                                ' Util, not yet checked). The second pass then does the comparison
                                ' and exits, because Cruzada is now set.
                                Do While True
                                    'se o dia anterior é cruzada, as marcações já gravadas no dia anterior não são reaproveitadas
                                    If DPP(1).Cruzada = True Then
                                        ' Unlike the out-of-period check above, T1Entrada is not
                                        ' among the compared columns here.
                                        sSQL = "Select T1Saida, T2Entrada, T2Saida, TEEntrada, TESaida, T4Entrada, T4Saida, T5Entrada, T5Saida, T6Entrada, T6Saida from CPA_IMAGEM_PONTO Where CodPessoa = " & REG.IUP
                                        sSQL = sSQL & " And DATAMARCADA = " & oLib.CR_fFormatData(DateAdd6("d", -1, DPP(DPPPtr).Data), HSIS.BDClasse)
                                        If Not IsNothing(rs1) Then rs1.Close()
                                        rs1 = HSIS.BDConexao.Execute(sSQL, , 0)
                                        If Not rs1.EOF And bJaTrocouAbs = False Then
                                            If rs1.Fields("T1Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T2Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T2Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("TEEntrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("TESaida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T4Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T4Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T5Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T5Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T6Entrada").Value = fldHora.Value Then
                                                GoTo proximo
                                            ElseIf rs1.Fields("T6Saida").Value = fldHora.Value Then
                                                GoTo proximo
                                            Else
                                                'só muda o dia da marcação
                                                bJaTrocouAbs = True
                                                ' A time not stored for the previous day is kept.
                                                ' After the first such punch, bJaTrocouAbs skips
                                                ' this comparison for the rest of the person's
                                                ' punches.
                                                rs1.Close()
                                                rs1 = Nothing
                                            End If
                                        End If
                                    End If
                                    'verifica uma única vez se o dia anterior deve ser tratado como cruzada
                                    If HSIS.CustomID = "CST0288" AndAlso Not DPP(1).Util AndAlso Not bVerificouDiaAnterior AndAlso Not DPP(1).Cruzada Then
                                        bVerificouDiaAnterior = True
                                        If fVerificaDiaAnterior() = True Then
                                            DPP(1).Cruzada = True
                                        Else
                                            Exit Do
                                        End If
                                    Else
                                        Exit Do
                                    End If
                                Loop
                            End If


                            ' The day is marked Trabalhado for every punch that gets this far,
                            ' including disregarded and duplicate punches.
                            DPP(DPPPtr).Trabalhado = True

                            ' lC is the minute of day, the unit the 1440-per-day arithmetic below
                            ' relies on.
                            lC = oCadHor.ConvHora2Inteiro(fldHora.Value)
                            sData = fldHora.Value


                            'determina o incremento em relação ao inicio do período
                            lIncrMinutos = lC + 1440 * (DPPPtr - 1)
                            ' lIncrMinutos is computed first, with 00:00 as 0; for example, day 3
                            ' at 07:00 gives 420 + 2 × 1440 = 3300. lC then turns 0 into 1440,
                            ' because slots use 0 for empty and a midnight punch would otherwise
                            ' look like a free slot.
                            If lC = 0 Then lC = 1440

                            ' Flagged punches in normal mode are written with position 12 and the
                            ' configured disregard reason, or "Desconsiderado." when none is set.
                            ' The time sits in T1Entrada only for the call and the old value is
                            ' put back, so the punch takes no slot.
                            If mProcDesconsideradas = 0 And fldDesconsidera.Value = 1 Then
                                sAUX = DPP(DPPPtr).Marcacao.T1Entrada
                                DPP(DPPPtr).Marcacao.T1Entrada = lC
                                Call sGravaAFDTTR2(DPPPtr, 12, "O",
                                                   If(L_LIB.MotivoDesconsiderada = "",
                                                   "Desconsiderado.",
                                                   L_LIB.MotivoDesconsiderada), 0)
                                DPP(DPPPtr).Marcacao.T1Entrada = CShort(sAUX)
                            Else
                                If Val("" & fldPontoWeb.Value) = 0 Then
                                    ' Only PontoWEB 0 punches are checked for duplicates, against
                                    ' lMinutos. A duplicate is written as disregarded through the
                                    ' same temporary T1Entrada swap and then skipped.
                                    If fMarcacaoDuplicada(lIncrMinutos, lMinutos) = True Then
                                        sAUX = DPP(DPPPtr).Marcacao.T1Entrada
                                        DPP(DPPPtr).Marcacao.T1Entrada = lC
                                        sGravaAFDTTR2(DPPPtr, 12, "O", "Desconsiderado", 0)
                                        DPP(DPPPtr).Marcacao.T1Entrada = CShort(sAUX)
                                        GoTo proximo
                                    End If
                                End If
                                'controle de marcações
                                'dos dias anteriores se essa marcação couber nos dia anteriores atualiza as anteriores
                                For LI = 1 To 32
                                    ' Windows are searched day by day (1 to 32), and within a day
                                    ' by position 0 to 3 (T1Entrada, T1Saida, T2Entrada, T2Saida).
                                    ' The first window whose Inicio–Fim range contains
                                    ' lIncrMinutos takes the punch, so a night punch can land on
                                    ' an earlier day. A punch that fits no window gets no slot and
                                    ' no record here.
                                    For Status = 0 To 3
                                        If (Tln(LI).Marcacao(Status).Inicio <= lIncrMinutos And Tln(LI).Marcacao(Status).Fim >= lIncrMinutos) Or bED Then 'se marcação estiver no periodo do timeline
                                            bED = False

                                            ' With TipoMarcacao 1, the punch goes straight to
                                            ' sVerificaPosLivre for the matched day and the
                                            ' position is ignored.
                                            If REG.TipoMarcacao = 1 Then
                                                sVerificaPosLivre(LI, lC, Val("" & fldPontoWeb.Value))
                                                GoTo proximo
                                            End If

                                            ' TextoUnir is the operation letter given to
                                            ' sGravaAFDTTR2, and lRef is the digit stored in Ctrl.
                                            ' PontoWEB 0 gives O/1, PontoWEB 3 gives U/2, and any
                                            ' other value gives W/1. The pattern strings after the
                                            ' loop read these digits.
                                            If Val("" & fldPontoWeb.Value) = 0 Then
                                                TextoUnir = "O"
                                                lRef = 1
                                            ElseIf Val("" & fldPontoWeb.Value) = 3 Then
                                                TextoUnir = "U"
                                                lRef = 2
                                            Else 'abono de cc
                                                TextoUnir = "W"
                                                lRef = 1
                                            End If

                                            'está verificando se a posição está disponível, se não está procura a proxima posição na ordem T1Entrada, ... ,T2Saida
                                            If Status = 0 Then
                                                ' A free slot (0) takes the punch. If the window's
                                                ' day is earlier than the punch's day, that day's
                                                ' slot and Ctrl digit are set, and sGravaAFDTTR2 is
                                                ' called with the punch's own day index while the
                                                ' time sits in that day's same slot, which is
                                                ' cleared afterwards. Otherwise the matched day is
                                                ' written. An occupied slot goes to
                                                ' sVerificaPosLivre.
                                                If DPP(LI).Marcacao.T1Entrada = 0 Then 'então set a marcação e o ctrl referência (ctrl)
                                                    DPP(LI).Marcacao.T1Entrada = lC
                                                    If LI < DPPPtr Then  '
                                                        DPP(LI).Marcacao.Ctrl(0) = lRef 'atualiza a marcação correspondente no dia
                                                        DPP(DPPPtr).Marcacao.T1Entrada = lC
                                                        sGravaAFDTTR2(DPPPtr, 0, TextoUnir, "", lC)
                                                        DPP(DPPPtr).Marcacao.T1Entrada = 0
                                                        DPP(DPPPtr).Marcacao.Ctrl(0) = 0
                                                    Else
                                                        sGravaAFDTTR2(LI, 0, TextoUnir, "", lC)
                                                    End If
                                                Else
                                                    'Verifica marcação em aberto
                                                    sVerificaPosLivre(LI, lC, Val("" & fldPontoWeb.Value))
                                                End If
                                            ElseIf Status = 1 Then
                                                ' Same rule as position 0, applied to T1Saida and
                                                ' Ctrl(1).
                                                If DPP(LI).Marcacao.T1Saida = 0 Then
                                                    DPP(LI).Marcacao.T1Saida = lC
                                                    If LI < DPPPtr Then
                                                        DPP(LI).Marcacao.Ctrl(1) = lRef
                                                        DPP(DPPPtr).Marcacao.T1Saida = lC
                                                        sGravaAFDTTR2(DPPPtr, 1, TextoUnir, "", lC)
                                                        DPP(DPPPtr).Marcacao.T1Saida = 0
                                                        DPP(DPPPtr).Marcacao.Ctrl(1) = 0
                                                    Else
                                                        sGravaAFDTTR2(LI, 1, TextoUnir, "", lC)
                                                    End If
                                                Else
                                                    'Verifica marcação em aberto
                                                    sVerificaPosLivre(LI, lC, Val("" & fldPontoWeb.Value))
                                                End If
                                            ElseIf Status = 2 Then
                                                ' Same rule as position 0, applied to T2Entrada and
                                                ' Ctrl(2).
                                                If DPP(LI).Marcacao.T2Entrada = 0 Then
                                                    DPP(LI).Marcacao.T2Entrada = lC
                                                    If LI < DPPPtr Then
                                                        DPP(LI).Marcacao.Ctrl(2) = lRef
                                                        DPP(DPPPtr).Marcacao.T2Entrada = lC
                                                        sGravaAFDTTR2(DPPPtr, 2, TextoUnir, "", lC)
                                                        DPP(DPPPtr).Marcacao.T2Entrada = 0
                                                        DPP(DPPPtr).Marcacao.Ctrl(2) = 0
                                                    Else
                                                        sGravaAFDTTR2(LI, 2, TextoUnir, "", lC)
                                                    End If
                                                Else
                                                    'Verifica marcação em aberto
                                                    sVerificaPosLivre(LI, lC, Val("" & fldPontoWeb.Value))
                                                End If
                                            Else
                                                'T2Saida
                                                If DPP(LI).Marcacao.T2Saida = 0 Then
                                                    ' Same rule as position 0, applied to T2Saida and
                                                    ' Ctrl(3).
                                                    DPP(LI).Marcacao.T2Saida = lC
                                                    If LI < DPPPtr Then
                                                        DPP(LI).Marcacao.Ctrl(3) = lRef
                                                        DPP(DPPPtr).Marcacao.T2Saida = lC
                                                        sGravaAFDTTR2(DPPPtr, 3, TextoUnir, "", lC)
                                                        DPP(DPPPtr).Marcacao.T2Saida = 0
                                                        DPP(DPPPtr).Marcacao.Ctrl(3) = 0
                                                    Else
                                                        sGravaAFDTTR2(LI, 3, TextoUnir, "", lC)
                                                    End If
                                                Else
                                                    'Verifica marcação em aberto
                                                    sVerificaPosLivre(LI, lC, Val("" & fldPontoWeb.Value))
                                                End If
                                            End If

                                            ' blnM is set whether the punch filled a free slot or
                                            ' went to sVerificaPosLivre, so both loops end at the
                                            ' first matching window.
                                            blnM = True
                                            Exit For
                                        End If
                                    Next Status

                                    If blnM Then
                                        Exit For
                                    End If
                                Next LI
                            End If

                        End If
' Common tail for every row: the rs1 lookup is closed, lC goes back to 0 for midnight so lMinutos
' uses the same scale as lIncrMinutos, and the cursor advances.
proximo:
                        If Not IsNothing(rs1) Then rs1.Close()
                        rs1 = Nothing
                        If lC = 1440 Then lC = 0
                        ' lMinutos keeps this row's absolute minute for the next row's duplicate
                        ' check. For rows that left early, it uses the values current when they
                        ' left.
                        lMinutos = lC + 1440 * (DPPPtr - 1)

                        rs2.MoveNext()

                        ' DoEvents6 runs after every punch row, and again after every employee, so
                        ' the interface keeps handling events during long runs.
                        DoEvents6()
                    Loop

                    ' grava dias sem assinalação
                    For i = 1 To 31
                        ' Each day still holding its date got no placed punch. The date is set on
                        ' oAFDTTR2 with a four-space time, and the day goes to sGravaAFDTTR2 with
                        ' position -1.
                        If ArrayDataReferencia(i) <> "" Then
                            'colaboradores sem características da jornada no dia
                            oAFDTTR2.DataMarcacao = ArrayDataReferencia(i)
                            oAFDTTR2.HoraMarcacao = "    "
                            sGravaAFDTTR2(oPeriodo.GetIndice(ArrayDataReferencia(i)), -1, "", "", 0)
                        End If
                    Next i

                    ' grava assinalações
                    For i = 1 To 31
                        ' strCtrl joins the day's twelve Ctrl values in slot order, so each must
                        ' be one digit for the fixed-position tests below. Positions 0–3 are
                        ' T1Entrada, T1Saida, T2Entrada and T2Saida; 4–5 the TE pair; 6–7 the T4
                        ' pair; 8–9 the T5 pair. The patterns treat 0 as empty.
                        strCtrl = ""

                        For lPtr2 = 0 To 11
                            strCtrl = strCtrl & DPP(i).Marcacao.Ctrl(lPtr2) 'inclusão do 11 - 04/05/2020
                        Next lPtr2


                        ' Branches are tested in order and only the first match runs. Each shifts
                        ' times toward the four main slots, reports every moved time with the E/S
                        ' letter and pair number of its destination (TE is pair 3, T4 pair 4),
                        ' empties vacated slots with "0" and rewrites the Ctrl digits. Here
                        ' 101110, e.g. 08:00, –, 12:00, 13:00, 17:00, becomes 08:00, 12:00, 13:00,
                        ' 17:00.
                        If Left(strCtrl, 6) = "101110" Then
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Entrada
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(1) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0

                        ElseIf strCtrl.Substring(0, 1) = "0" _
                            AndAlso strCtrl.Substring(1, 1) <> "0" _
                            AndAlso strCtrl.Substring(2, 1) <> "0" _
                            AndAlso strCtrl.Substring(3, 1) <> "0" _
                            AndAlso strCtrl.Substring(4, 1) <> "0" _
                            AndAlso strCtrl.Substring(5, 1) = "0" Then

                            'somente marcação na saida interv, duplicar uma
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                            ' Prefix 0xxxx0 with the four middle positions set: every time moves
                            ' one slot left, from T1Saida–TEEntrada into T1Entrada–T2Saida, and
                            ' Ctrl(0)–(3) take the digits of the slots they came from. Any prefix
                            ' of this shape stops here, so a new pattern with that shape needs its
                            ' own test placed above this one.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Entrada
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(0) = strCtrl.Substring(1, 1)
                            DPP(i).Marcacao.Ctrl(1) = strCtrl.Substring(2, 1)
                            DPP(i).Marcacao.Ctrl(2) = strCtrl.Substring(3, 1)
                            DPP(i).Marcacao.Ctrl(3) = strCtrl.Substring(4, 1)
                            DPP(i).Marcacao.Ctrl(4) = 0

                        ElseIf Left(strCtrl, 6) = "010111" Then
                            'preassinalação
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                            ' 010111: T1Saida goes to T1Entrada, T2Saida to T1Saida, and the TE
                            ' pair to T2Entrada/T2Saida; the TE pair is then cleared and its Ctrl
                            ' digits zeroed.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(0) = 1
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0


                        ElseIf Left(strCtrl, 6) = "110110" Or Left(strCtrl, 6) = "000110" Or Left(strCtrl, 6) = "120110" Or Left(strCtrl, 6) = "120220" Or Left(strCtrl, 6) = "220110" Or Left(strCtrl, 6) = "210110" Or Left(strCtrl, 6) = "120120" Then
                            'somente marcação na saida interv, duplicar uma
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            ' For these prefixes, T2Entrada is empty while T2Saida and TEEntrada
                            ' are set, so both move one slot left. The new Ctrl(2) is 1, except
                            ' for 120120 (1, with Ctrl(3) set to 2) and 120220 (2, which falls to
                            ' the last case).
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(4) = 0
                            If Left(strCtrl, 6) = "110110" Or Left(strCtrl, 6) = "000110" Or Left(strCtrl, 6) = "120110" Or Left(strCtrl, 6) = "220110" Or Left(strCtrl, 6) = "210110" Then
                                DPP(i).Marcacao.Ctrl(2) = 1
                            ElseIf Left(strCtrl, 6) = "120120" Then
                                DPP(i).Marcacao.Ctrl(2) = 1
                                DPP(i).Marcacao.Ctrl(3) = 2
                            Else
                                DPP(i).Marcacao.Ctrl(2) = 2
                            End If

                        ElseIf Left(strCtrl, 6) = "120210" Then
                            'somente marcação na saida interv, duplicar uma
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            ' Same shift as the group above. Ctrl(2) takes T2Saida's 2 and Ctrl(3)
                            ' takes TEEntrada's 1.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            If Left(strCtrl, 6) = "120210" Then
                                DPP(i).Marcacao.Ctrl(1) = 2
                            End If
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(3) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0

                        ElseIf Left(strCtrl, 6) = "110210" Then
                            'somente marcação na saida interv, duplicar uma
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            ' Same shift; for 110210, Ctrl(2) becomes 2 and Ctrl(3) becomes 1.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(3) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0

                        ElseIf Left(strCtrl, 6) = "110120" Then
                            'somente marcação na saida interv, duplicar uma
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            ' Same shift; for 110120, Ctrl(2) becomes 1 and Ctrl(3) becomes 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(3) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0

                        ElseIf Left(strCtrl, 6) = "100111" Then
                            'provavelmente é uma DSR
                            If HSIS.CustomID = "CST0217" And DPP(i).Cruzada Then GoTo proximoDia
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 1
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                        ElseIf Left(strCtrl, 6) = "100112" Then
                            ' 100112, e.g. 08:00, –, –, 12:00, 13:00, 18:00, ends as 08:00, 12:00,
                            ' 13:00, 18:00 with Ctrl digits 1, 1, 1, 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 1
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(3) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0


                        ElseIf Left(strCtrl, 6) = "100211" Then
                            'provavelmente é uma DSR
                            ' duplicar uma
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            ' 100211: the moved T2Saida carries a 2, so Ctrl(1) becomes 2 while
                            ' Ctrl(2) and Ctrl(3) become 1.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(3) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                            'provavelmente é uma DSR
                            ' duplicar uma
                        ElseIf Left(strCtrl, 6) = "100221" Then
                            ' 100221: Ctrl(1) and Ctrl(2) take the 2s of T2Saida and TEEntrada,
                            ' and Ctrl(3) the 1 of TESaida.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(3) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                            'provavelmente é uma DSR
                            'duplicar uma
                        ElseIf Left(strCtrl, 6) = "200211" Then
                            ' 200211: same digits as 100211; the leading 2 in Ctrl(0) is kept.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(3) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                            'meio expediente
                        ElseIf Left(strCtrl, 6) = "100122" Then
                            ' 100122: Ctrl(1) keeps T2Saida's 1, and the TE pair's 2s go to
                            ' Ctrl(2) and Ctrl(3).
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 1
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(3) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                        ElseIf Left(strCtrl, 6) = "100212" Then
                            ' 100212: Ctrl digits become 2, 1, 2 for T1Saida, T2Entrada and
                            ' T2Saida.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(3) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0


                        ElseIf Left(strCtrl, 6) = "100222" Then
                            'provavelmente é uma DSR
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            ' 100222: all three moved times carry 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(3) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                        ElseIf Left(strCtrl, 6) = "100121" Then
                            ' 100121: Ctrl(3) is not written because T2Saida's old 1 already
                            ' equals TESaida's 1.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 1
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                        ElseIf Left(strCtrl, 6) = "200111" Then
                            'provavelmente é uma DSR
                            ' duplicar uma
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            ' 200111: Ctrl(3) stays 1 for the same reason, and the leading 2 is
                            ' kept.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 1
                            DPP(i).Marcacao.Ctrl(2) = 1
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                        ElseIf Left(strCtrl, 6) = "010100" Then
                            'provavelmente é uma DSR
                            If HSIS.CustomID = "CST0046" And DPP(i).S1 > DPP(i).Marcacao.T1Saida Then
                                'duplicar uma
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                                ' 010100, with only T1Saida and T2Saida set. For CST0046, when
                                ' DPP(i).S1 is greater than the T1Saida value, that time becomes
                                ' T1Entrada, giving pair 1 entry and pair 2 exit. Otherwise,
                                ' below, it becomes T2Entrada, leaving the second pair complete.
                                DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T1Saida = "0"
                                DPP(i).Marcacao.Ctrl(0) = 1
                                DPP(i).Marcacao.Ctrl(1) = 0
                            Else
                                'duplicar uma
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 2)
                                ' The time is reported as entry of pair 2 and Ctrl moves from
                                ' position 1 to position 2.
                                DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T1Saida = "0"
                                DPP(i).Marcacao.Ctrl(1) = 0
                                DPP(i).Marcacao.Ctrl(2) = 1
                            End If


                        ElseIf Left(strCtrl, 6) = "011000" Then
                            'provavelmente é compensado
                            If HSIS.CustomID = "CST0046" And (DPP(i).Compensado Or Not DPP(i).Util) Then
                                ' 011000, with T1Saida and T2Entrada set. For CST0046 on a
                                ' compensated or non-working day, they become the outer pair
                                ' T1Entrada/T2Saida. Otherwise a compensated day gets them as
                                ' T1Entrada/T1Saida, and any other day is left unchanged.
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 2)
                                DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.T2Entrada
                                DPP(i).Marcacao.T1Saida = "0"
                                DPP(i).Marcacao.T2Entrada = "0"
                                DPP(i).Marcacao.Ctrl(0) = 1
                                DPP(i).Marcacao.Ctrl(1) = 0
                                DPP(i).Marcacao.Ctrl(2) = 0
                                DPP(i).Marcacao.Ctrl(3) = 1
                            ElseIf DPP(i).Compensado Then 'considera dia tb util compensado
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 1)
                                DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Entrada
                                DPP(i).Marcacao.T2Entrada = "0"
                                DPP(i).Marcacao.Ctrl(0) = 1
                                DPP(i).Marcacao.Ctrl(1) = 1
                                DPP(i).Marcacao.Ctrl(2) = 0
                            End If


                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "111100100000" Then
                            ' Twelve-digit patterns: the four main slots are set, the TE pair is
                            ' empty, and extra times sit in T4/T5. T4 times move into TE and T5
                            ' times into T4. 111100100000 moves only T4Entrada.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.T4Entrada = "0"
                            DPP(i).Marcacao.Ctrl(4) = 1
                            DPP(i).Marcacao.Ctrl(6) = 0

                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "111100110000" Then
                            ' The whole T4 pair moves into TE, and Ctrl(6) and Ctrl(7) are
                            ' cleared.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Saida, ""), "S", 3)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.TESaida = DPP(i).Marcacao.T4Saida
                            DPP(i).Marcacao.T4Entrada = "0"
                            DPP(i).Marcacao.T4Saida = "0"
                            DPP(i).Marcacao.Ctrl(4) = 1
                            DPP(i).Marcacao.Ctrl(5) = 1
                            DPP(i).Marcacao.Ctrl(6) = 0
                            DPP(i).Marcacao.Ctrl(7) = 0

                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "111100111000" Then
                            ' The T4 pair goes to TE and T5Entrada to T4Entrada. T4Saida and
                            ' T5Entrada end empty, and Ctrl(6) keeps 1 for the new T4Entrada.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Saida, ""), "S", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T5Entrada, ""), "E", 4)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.TESaida = DPP(i).Marcacao.T4Saida
                            DPP(i).Marcacao.T4Entrada = DPP(i).Marcacao.T5Entrada
                            DPP(i).Marcacao.T4Saida = "0"
                            DPP(i).Marcacao.T5Entrada = "0"
                            DPP(i).Marcacao.Ctrl(4) = 1
                            DPP(i).Marcacao.Ctrl(5) = 1
                            DPP(i).Marcacao.Ctrl(7) = 0
                            DPP(i).Marcacao.Ctrl(8) = 0
                            DPP(i).Marcacao.Ctrl(9) = 0

                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "111100111100" Then
                            ' Both extra pairs move up one level, T4 into TE and T5 into T4, and
                            ' the T5 digits are cleared.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Saida, ""), "S", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T5Entrada, ""), "E", 4)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T5Saida, ""), "S", 4)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.TESaida = DPP(i).Marcacao.T4Saida
                            DPP(i).Marcacao.T4Entrada = DPP(i).Marcacao.T5Entrada
                            DPP(i).Marcacao.T4Saida = DPP(i).Marcacao.T5Saida
                            DPP(i).Marcacao.T5Entrada = "0"
                            DPP(i).Marcacao.T5Saida = "0"
                            DPP(i).Marcacao.Ctrl(4) = 1
                            DPP(i).Marcacao.Ctrl(5) = 1
                            DPP(i).Marcacao.Ctrl(8) = 0
                            DPP(i).Marcacao.Ctrl(9) = 0

                        ElseIf Left(strCtrl, 6) = "202220" Then
                            'apenas registros na tabela 4 e(4-não foi possível determinar os registros)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 1)
                            ' 202220 is 101110 with every digit 2: same shift, and Ctrl(1) becomes
                            ' 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Entrada
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0


                        ElseIf Left(strCtrl, 6) = "022220" Then
                            'apenas registros na tabela 4 e(4-não foi possível determinar os registros)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                            ' Same shift as the 0xxxx0 case, with every moved time carrying 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Entrada
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(0) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0


                        ElseIf Left(strCtrl, 6) = "020222" Then
                            'apenas registros na tabela 4 e(4-não foi possível determinar os registros)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                            ' 020222 is 010111 with every digit 2: same moves, and Ctrl(0) and
                            ' Ctrl(2) become 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(0) = 2
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0

                            ' duas marcações sabadao
                        ElseIf Left(strCtrl, 6) = "220220" Or Left(strCtrl, 6) = "000220" Then


                            ' Same shift as the 110110 group, with Ctrl(2) set to 2 for the moved
                            ' T2Saida.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 2)
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0

                        ElseIf Left(strCtrl, 6) = "200222" Then
                            'provavelmente é uma DSR
                            ' duplicar uma
                            If HSIS.CustomID = "CST0217" And DPP(i).Cruzada Then GoTo proximoDia
                            ' 200222 has the same shift as 100111 with 2s. CST0217 leaves Cruzada
                            ' days unchanged.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "S", 2)
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0


                        ElseIf Left(strCtrl, 6) = "020200" Then
                            'provavelmente marcação na 1 turno é um .. duplicar uma
                            If HSIS.CustomID = "CST0046" And DPP(i).S1 > DPP(i).Marcacao.T1Saida Then
                                ' 020200 is 010100 with 2s, including the CST0046 test against
                                ' DPP(i).S1.
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                                DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T1Saida = "0"
                                DPP(i).Marcacao.Ctrl(0) = 2
                                DPP(i).Marcacao.Ctrl(1) = 0
                            Else
                                ' Otherwise the time becomes T2Entrada with digit 2.
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 2)
                                DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T1Saida = "0"
                                DPP(i).Marcacao.Ctrl(1) = 0
                                DPP(i).Marcacao.Ctrl(2) = 2
                            End If

                        ElseIf Left(strCtrl, 6) = "022000" Then
                            'provavelmente é um .. compensado
                            If HSIS.CustomID = "CST0046" And (DPP(i).Compensado Or Not DPP(i).Util) Then
                                ' 022000 is 011000 with 2s, with the same installation and
                                ' compensation rules.
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 2)
                                DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.T2Entrada
                                DPP(i).Marcacao.T1Saida = "0"
                                DPP(i).Marcacao.T2Entrada = "0"
                                DPP(i).Marcacao.Ctrl(0) = 2
                                DPP(i).Marcacao.Ctrl(1) = 0
                                DPP(i).Marcacao.Ctrl(2) = 0
                                DPP(i).Marcacao.Ctrl(3) = 2
                            ElseIf DPP(i).Compensado Then
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T1Saida, ""), "E", 1)
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Entrada, ""), "S", 1)
                                DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T1Saida
                                DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Entrada
                                DPP(i).Marcacao.T2Entrada = "0"
                                DPP(i).Marcacao.Ctrl(0) = 2
                                DPP(i).Marcacao.Ctrl(1) = 2
                                DPP(i).Marcacao.Ctrl(2) = 0
                            End If

                        ElseIf strCtrl = "222200200000" Then
                            ' The 2-digit forms of the T4/T5 patterns above, with the same moves.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.T4Entrada = "0"
                            DPP(i).Marcacao.Ctrl(4) = 2
                            DPP(i).Marcacao.Ctrl(6) = 0

                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "222200220000" Then
                            ' The T4 pair moves into TE with digit 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Saida, ""), "S", 3)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.TESaida = DPP(i).Marcacao.T4Saida
                            DPP(i).Marcacao.T4Entrada = "0"
                            DPP(i).Marcacao.T4Saida = "0"
                            DPP(i).Marcacao.Ctrl(4) = 2
                            DPP(i).Marcacao.Ctrl(5) = 2
                            DPP(i).Marcacao.Ctrl(6) = 0
                            DPP(i).Marcacao.Ctrl(7) = 0

                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "222200222000" Then
                            ' The T4 pair goes to TE and T5Entrada to T4Entrada, with digit 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Saida, ""), "S", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T5Entrada, ""), "E", 4)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.TESaida = DPP(i).Marcacao.T4Saida
                            DPP(i).Marcacao.T4Entrada = DPP(i).Marcacao.T5Entrada
                            DPP(i).Marcacao.T4Saida = "0"
                            DPP(i).Marcacao.T5Entrada = "0"
                            DPP(i).Marcacao.Ctrl(4) = 2
                            DPP(i).Marcacao.Ctrl(5) = 2
                            DPP(i).Marcacao.Ctrl(7) = 0
                            DPP(i).Marcacao.Ctrl(8) = 0
                            DPP(i).Marcacao.Ctrl(9) = 0

                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "000222200000" Then
                            ' 000222200000: the first pair and T2Entrada are empty, and four times
                            ' sit in T2Saida, TEEntrada, TESaida and T4Entrada. They move to
                            ' T1Entrada, T1Saida, T2Entrada and T2Saida, and Ctrl(3) stays 2.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "E", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TEEntrada, ""), "S", 1)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.TESaida, ""), "E", 2)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "S", 2)
                            DPP(i).Marcacao.T1Entrada = DPP(i).Marcacao.T2Saida
                            DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.TEEntrada
                            DPP(i).Marcacao.T2Entrada = DPP(i).Marcacao.TESaida
                            DPP(i).Marcacao.T2Saida = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.TEEntrada = "0"
                            DPP(i).Marcacao.TESaida = "0"
                            DPP(i).Marcacao.T4Entrada = "0"
                            DPP(i).Marcacao.Ctrl(0) = 2
                            DPP(i).Marcacao.Ctrl(1) = 2
                            DPP(i).Marcacao.Ctrl(2) = 2
                            DPP(i).Marcacao.Ctrl(4) = 0
                            DPP(i).Marcacao.Ctrl(5) = 0
                            DPP(i).Marcacao.Ctrl(6) = 0

                            ' duas marca_es_devida_a_follow
                        ElseIf strCtrl = "222200222200" Then
                            ' Both extra pairs move up one level with digit 2, T4 into TE and T5
                            ' into T4.
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Entrada, ""), "E", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T4Saida, ""), "S", 3)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T5Entrada, ""), "E", 4)
                            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T5Saida, ""), "S", 4)
                            DPP(i).Marcacao.TEEntrada = DPP(i).Marcacao.T4Entrada
                            DPP(i).Marcacao.TESaida = DPP(i).Marcacao.T4Saida
                            DPP(i).Marcacao.T4Entrada = DPP(i).Marcacao.T5Entrada
                            DPP(i).Marcacao.T4Saida = DPP(i).Marcacao.T5Saida
                            DPP(i).Marcacao.T5Entrada = "0"
                            DPP(i).Marcacao.T5Saida = "0"
                            DPP(i).Marcacao.Ctrl(4) = 2
                            DPP(i).Marcacao.Ctrl(5) = 2
                            DPP(i).Marcacao.Ctrl(8) = 0
                            DPP(i).Marcacao.Ctrl(9) = 0


                        End If
' proximoDia lets the CST0217 Cruzada cases skip the rearrangement for that day only.
proximoDia:
                    Next i

                    ' se solicitado o reposicionamento das marca_es incompletas
                    ' - faz os ajustes nas assinala_es para processar as jornadas (flex) incompletas
                    If oParam.ReposicionaMarcIncompletas = 1 Then
                        ' Optional pass (ReposicionaMarcIncompletas = 1) for days where only
                        ' T1Entrada and T2Saida are set, with digits 1 or 2. T2Saida moves to
                        ' T1Saida, so 200100 ends as 210000 and 100200 as 120000.
                        For i = 1 To 31
                            strCtrl = ""
                            For lPtr2 = 0 To 11
                                strCtrl = strCtrl & DPP(i).Marcacao.Ctrl(lPtr2)
                            Next lPtr2
                            ' It runs after the main pattern pass, so it sees the digits already
                            ' rewritten there.
                            If (Left(strCtrl, 6) = "100100") _
                               Or (Left(strCtrl, 6) = "200100") _
                               Or (Left(strCtrl, 6) = "100200") _
                               Or (Left(strCtrl, 6) = "200200") Then
                                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, DPP(i).Data, oCadHor.ConvInt2Hora(DPP(i).Marcacao.T2Saida, ""), "S", 1)
                                DPP(i).Marcacao.T1Saida = DPP(i).Marcacao.T2Saida
                                DPP(i).Marcacao.T2Saida = "0"
                                ' Ctrl(1) takes the digit of the moved T2Saida, and Ctrl(3) is
                                ' cleared.
                                If (Left(strCtrl, 6) = "100100") _
                                Or (Left(strCtrl, 6) = "200100") Then
                                    DPP(i).Marcacao.Ctrl(1) = 1
                                Else
                                    DPP(i).Marcacao.Ctrl(1) = 2
                                End If
                                DPP(i).Marcacao.Ctrl(3) = 0
                            End If
                        Next i
                    End If

                    ' Totals the days once slots are final, so it must come after both
                    ' rearrangement passes.
                    sSomaJornada()


                    ' In normal mode only, justifications of PontoWEB 3 punches are copied into
                    ' the day's occurrence, and those punches are then deleted.
                    If mDesfazDigitadas = 0 Then
                        Dim rsTR2 As Recordset
                        Dim sData1 As String = ""

                        sSQL = "Select motivo, tr2.datamarcacao from CPA_AFD_TR3 tr3, CPA_AFDT_TR2 tr2"
                        sSQL = sSQL & " where tr3.competencia = tr2.competencia"
                        sSQL = sSQL & " And tr3.nropis = tr2.nropis"
                        sSQL = sSQL & " And tr3.datamarcacao = tr2.datamarcacao"
                        sSQL = sSQL & " And tr3.horamarcacao = tr2.horamarcacao"
                        sSQL = sSQL & " And tr3.competencia =  " & REG.Competencia
                        sSQL = sSQL & " And tr3.nropis = '" & Replace("" & REG.PIS, "'", "''") & "'"
                        sSQL = sSQL & " And tr3.pontoweb=3"
                        sSQL = sSQL & " And tr2.tipooperacao='I'"
                        sSQL = sSQL & " And tr3.DataMarcacao >= " & oLib.CR_fFormatData(mDataInicio, HSIS.BDClasse)
                        sSQL = sSQL & " And tr3.DataMarcacao <= " & oLib.CR_fFormatData(mDataTermino, HSIS.BDClasse)

                        rsTR2 = HSIS.BDConexao.Execute(sSQL, , 0)
                        If Not rsTR2.EOF Then
                            Do While Not rsTR2.EOF
                                ' sData1 holds the previous row's formatted date, so consecutive
                                ' rows of one date cause a single update using the first row's
                                ' motivo.
                                If sData1 <> oLib.CR_fFormatData(rsTR2!datamarcacao, HSIS.BDClasse) Then
                                    'grava a justificativa associada à marcação na ocorrência do dia
                                    If HSIS.BDClasse = 2 Or HSIS.BDClasse = 4 Then
                                        ' Each form updates one occurrence row for the person,
                                        ' competence and day index: TOP(1) for class 2, TOP 1 for
                                        ' class 4, a LIMIT 1 subquery join for class 3, and ROWNUM
                                        ' = 1 otherwise. The motivo has its single quotes doubled.
                                        sSQL = String.Format("update top{0} CPA_OCORRENCIA_PONTO set Justificativa = '", If(HSIS.BDClasse = 2, "(1)", " 1 ")) & Replace("" & rsTR2!motivo, "'", "''") & "'"
                                        sSQL = sSQL & " Where Codpessoa = " & REG.IUP
                                        sSQL = sSQL & " and Competencia = " & REG.Competencia
                                        sSQL = sSQL & " and Indice = " & oPeriodo.GetIndice(rsTR2!datamarcacao)
                                    ElseIf HSIS.BDClasse = 3 Then
                                        sSQL = "update CPA_OCORRENCIA_PONTO c, (select * from CPA_OCORRENCIA_PONTO"
                                        sSQL = sSQL & " Where Codpessoa = " & REG.IUP
                                        sSQL = sSQL & " and Competencia = " & REG.Competencia
                                        sSQL = sSQL & " and Indice = " & oPeriodo.GetIndice(rsTR2!datamarcacao)
                                        sSQL = sSQL & " limit 1) sub "
                                        sSQL = sSQL & " set c.Justificativa = '" & Replace("" & rsTR2!motivo, "'", "''") & "'"
                                        sSQL = sSQL & " Where c.Codpessoa = sub.CodPessoa"
                                        sSQL = sSQL & " and c.Competencia = sub.Competencia"
                                        sSQL = sSQL & " and c.Indice = sub.Indice"
                                        sSQL = sSQL & " and c.codocorrencia = sub.codocorrencia"
                                    Else
                                        sSQL = "update CPA_OCORRENCIA_PONTO set Justificativa = '" & Replace("" & rsTR2!motivo, "'", "''") & "'"
                                        sSQL = sSQL & " Where Codpessoa = " & REG.IUP
                                        sSQL = sSQL & " and Competencia = " & REG.Competencia
                                        sSQL = sSQL & " and Indice = " & oPeriodo.GetIndice(rsTR2!datamarcacao)
                                        sSQL = sSQL & " and rownum = 1"
                                    End If

                                    ' The day index comes from oPeriodo.GetIndice of the punch
                                    ' date.
                                    HSIS.BDConexao.Execute(sSQL)
                                    sData1 = oLib.CR_fFormatData(rsTR2!datamarcacao, HSIS.BDClasse)
                                End If
                                rsTR2.MoveNext()
                            Loop
                        End If
                        rsTR2.Close()

                        ' Runs after the justification copy, which reads these rows. It deletes
                        ' every PontoWEB 3 row of the PIS in the competence, not only those inside
                        ' the period.
                        sSQL = "delete from CPA_AFD_TR3 where competencia =" & REG.Competencia
                        sSQL = sSQL & " and nropis='" & Replace("" & REG.PIS, "'", "''") & "'"
                        sSQL = sSQL & " and pontoweb = 3"
                        HSIS.BDConexao.Execute(sSQL)
                    End If
                End If
                '
                RaiseEvent Progresso(REG.Matricula, REG.CodEmpresa, CShort(lCont * nPercentFaltaReal))
                ' Progresso is raised above for every employee row, skipped ones included, with
                ' lCont times the per-employee percentage.
                rs.MoveNext()
                DoEvents6()
            Loop

            '
            If InStr(gsCommand, "/S") = 0 Then
                ' The processed count is lCont, which counts every employee row reached.
                oResPto.CR_GravaTexto("* Hora Término: " & TimeOfDay)
                oResPto.CR_GravaTexto("* --------------------------------------------")
                oResPto.CR_GravaTexto("* Colaboradores processados: " & lCont)
                oResPto.CR_GravaTexto("* --------------------------------------------")
            End If
            rs.Close()
            If Not IsNothing(rs2) Then rs2.Close()
        End If
' SAIDA is reached at the normal end and when the start badge is unknown; it drops the recordsets,
' erases CPTO and shows the summary unless /S is set.
SAIDA:
        rs = Nothing
        rs2 = Nothing

        Erase6(CPTO)
        If InStr(gsCommand, "/S") = 0 Then
            oResPto.CR_ExibeResumo(False)
        End If
        oResPto = Nothing

        Exit Sub

Trata_Erro:
        ' Errors carrying the ctErr help file, including the numbered checks in this method, are
        ' raised again to the caller. Any other error is shown in a message box, and the method
        ' returns without the SAIDA cleanup.
        If Err.HelpFile = ctErr Then
            Err.Raise(Err.Number, Err.Source, , ctErr)
        Else
            MsgBox6(Err.Description, MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
            Resume
        End If
    End Sub

End Class
