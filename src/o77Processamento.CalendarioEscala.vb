' Builds the day-by-day state used to process a time-card period and records mark changes and
' justifications. sMontaPeriodo fills PTO and oPeriodo from the competence, and sMontaCalendario
' and sMontaEscalaNew both read them, so it has to run first. sMontaCalendario resets DPP days 1
' to 32, gives each day its date and flags non-working days from the group calendar.
' sMontaEscalaNew lays scale details over those days: it adds horarios to HHs, points days at them
' through HHsPtr, and loops only up to the DPP(0).Cont that sMontaCalendario sets. sGravaAFDTTR2
' and sGeraJustPortal write mark operations and portal justifications to the AFDT tables.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CR_Library
Imports System.Management
Imports CR77Bst
Imports CR77ClassLayout
Imports CR77Tp
Imports CR77Com

Partial Friend Class o77Processamento
	
    ''' <summary>
    ''' Imports the person's portal justifications for the current competence. Each WEB_CPA_JUST row
    ''' is turned into a day index and a reason text, saved through GravaJustificativaPortal, and
    ''' then copied into the Motivo of the matching CPA_AFDT_TR2 mark. oCodCJEF is reused for every
    ''' row: the person and competence are set once, while Indice and Justificativa are overwritten
    ''' on each pass.
    ''' </summary>
    Public Sub sGeraJustPortal()
        Dim lRS As ADODB.Recordset
        On Error GoTo Err_Renamed


        Dim oCJEF As New o77CartaoPonto
        Dim oCodCJEF As New o77DiaOcorrencia
        Dim xRS As ADODB.Recordset
        Dim xSQL As String = ""

        oCJEF.BDClasse = HSIS.BDClasse
        SetaConexao(oCJEF.BDConexao)
        oCodCJEF.CodPessoa = REG.IUP
        oCodCJEF.Competencia = REG.Competencia

        xSQL = "SELECT Competencia, NroPIS, DataMarcacao, Justificativa " & _
            " FROM WEB_CPA_JUST"

        xSQL = xSQL & " Where Competencia = " & REG.Competencia
        ' Doubling single quotes keeps the PIS a single SQL literal. Competencia is numeric and
        ' goes in unquoted.
        xSQL = xSQL & " and NroPIS = '" & Replace(oPessoa.NroPIS, "'", "''") & "'"

        xRS = HSIS.BDConexao.Execute(xSQL, , 0)
        If xRS.EOF = False Then
            While xRS.EOF = False

                ' GetIndice turns the mark's date into its day position inside the period, which
                ' is the position DPP uses.
                oCodCJEF.Indice = oPeriodo.GetIndice(xRS.Fields("DataMarcacao").Value)
                ' The portal stores a reason code, and BuscaMotivo swaps it for the description
                ' text before it is saved.
                oCodCJEF.Justificativa = BuscaMotivo(xRS.Fields("Justificativa").Value)


                oCJEF.GravaJustificativaPortal(oCodCJEF)

                'AFDT
                xSQL = "UPDATE CPA_AFDT_TR2 SET Motivo = '" & Replace(oCodCJEF.Justificativa, "'", "''") & "'"
                xSQL = xSQL & " WHERE Competencia = " & REG.Competencia
                xSQL = xSQL & " AND DataMarcacao = " & oLib.CR_FormatData(xRS.Fields("DataMarcacao").Value, HSIS.BDClasse)
                xSQL = xSQL & " AND NroPIS = '" & Replace("" & xRS.Fields("NroPIS").Value, "'", "''") & "'"
                HSIS.BDConexao.Execute(xSQL, , -1)

                xRS.MoveNext()
            End While
        End If

ExitHere:
        ' Runs on both the normal exit and the error exit. xRS is still Nothing if the failure
        ' came before the query ran, hence the check.
        If Not xRS Is Nothing Then
            xRS.Close()
        End If
        xRS = Nothing
        Exit Sub

Err_Renamed:
        MsgBox6(Err.Number & " - " & Err.Description, MsgBoxStyle.Critical, 0)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Returns the CPA_AFDT_MOTIVO description for a code, or an empty string when no row matches.
    ''' The "" &amp; prefix turns a Null description into "". Callers pass recordset values, which
    ''' are converted to Short implicitly because Option Strict is Off.
    ''' </summary>
    Public Function BuscaMotivo(ByVal pCodigo As Short) As String
        Dim lSQL As String
        Dim xRs As ADODB.Recordset


        lSQL = "SELECT Descricao FROM CPA_AFDT_MOTIVO"
        lSQL = lSQL & " WHERE Codigo = " & pCodigo

        xRs = HSIS.BDConexao.Execute(lSQL, , 0)
        If xRs.EOF = False Then
            BuscaMotivo = "" & xRs.Fields("Descricao").Value
        Else
            BuscaMotivo = ""
        End If

        xRs.Close()
        xRs = Nothing

    End Function

    ''' <summary>
    ''' Converts decimal hours to whole minutes, and an empty string gives 0. For 1.5: lHora 1, the
    ''' fraction rounded to two places is 0.50, so lCents is 50, and 50/100*60 is 30, giving 1*60+30
    ''' = 90.
    ''' </summary>
    Public Function fConvCents2Min(ByVal pValor As String) As Integer
        Dim lHora As Integer
        Dim lCents As Integer

        If pValor = "" Then fConvCents2Min = 0 : Exit Function

        lHora = Int(pValor)
        lCents = Format6(Format6(pValor - lHora, "##0.00") * 100, "##0")
        lHora = lHora * 60 + Format6(lCents / 100 * 60, "0")

        fConvCents2Min = lHora

    End Function

    ''' <summary>
    ''' Records one mark operation in AFDT TR2 for day pDia. pCT selects the slot: 0 to 5 are entry
    ''' and exit of three turns, and 12 is a "D" type using T1Entrada. When Sequencia is not 0 the
    ''' T4 to T6 fields are read instead, and pCT becomes 6 to 11 so that Ctrl flags the second set
    ''' of slots.
    ''' </summary>
    Private Sub sGravaAFDTTR2(ByVal pDia As Short, ByVal pCT As Short, ByVal pOper As String, Optional ByVal pMot As String = "", Optional ByVal pMarca As Short = 0)
        Dim oHor As New o77CadHorario
        Dim xMot As String = ""
        Dim xMarca As Short
        Dim xTipo As String = ""
        Dim xOrdem As Short

        ' Inclusions are not recorded for days flagged as not working.
        If Not DPP(pDia).Util And pOper = "I" Then Exit Sub

        Select Case pCT
            Case 0
                If DPP(pDia).Marcacao.Sequencia = 0 Then
                    xMarca = DPP(pDia).Marcacao.T1Entrada
                Else
                    xMarca = DPP(pDia).Marcacao.T4Entrada
                    pCT = 6
                End If
                xTipo = "E" : xOrdem = 1
            Case 1
                If DPP(pDia).Marcacao.Sequencia = 0 Then
                    xMarca = DPP(pDia).Marcacao.T1Saida
                Else
                    xMarca = DPP(pDia).Marcacao.T4Saida
                    pCT = 7
                End If
                xTipo = "S" : xOrdem = 1
            Case 2
                If DPP(pDia).Marcacao.Sequencia = 0 Then
                    xMarca = DPP(pDia).Marcacao.T2Entrada
                Else
                    xMarca = DPP(pDia).Marcacao.T5Entrada
                    pCT = 8
                End If
                xTipo = "E" : xOrdem = 2
            Case 3
                If DPP(pDia).Marcacao.Sequencia = 0 Then
                    xMarca = DPP(pDia).Marcacao.T2Saida
                Else
                    xMarca = DPP(pDia).Marcacao.T5Saida
                    pCT = 9
                End If
                xTipo = "S" : xOrdem = 2
            Case 4
                If DPP(pDia).Marcacao.Sequencia = 0 Then
                    xMarca = DPP(pDia).Marcacao.TEEntrada
                Else
                    xMarca = DPP(pDia).Marcacao.T6Entrada
                    pCT = 10
                End If
                xTipo = "E" : xOrdem = 3
            Case 5
                If DPP(pDia).Marcacao.Sequencia = 0 Then
                    xMarca = DPP(pDia).Marcacao.TESaida
                Else
                    xMarca = DPP(pDia).Marcacao.T6Saida
                    pCT = 11
                End If
                xTipo = "S" : xOrdem = 3
            Case 12
                xMarca = DPP(pDia).Marcacao.T1Entrada
                ' The string "0" is converted to the Short 0, so this mark carries order 0 plus
                ' any Sequencia shift.
                xTipo = "D" : xOrdem = "0"
                pCT = 12
        End Select

        ' The second set of turns is numbered 4 to 6, so order 1 becomes 4.
        If DPP(pDia).Marcacao.Sequencia = 1 Then xOrdem = xOrdem + 3

        ' "W" and "U" are both recorded as inclusions. "W" always gets the motive "WEB". "U" looks
        ' up a stored justification for that date and time and falls back to L_LIB.MotivoInclusao
        ' when none exists.
        If pOper = "W" Then
            pOper = "I"
            pMot = "WEB"
        ElseIf pOper = "U" Then
            pOper = "I"
            pMot = fBuscaJustificativaAFDTTR2(REG.Competencia, REG.PIS, DPP(pDia).Data, oHor.ConvInt2Hora(xMarca, ""))
            If pMot = "" Then pMot = L_LIB.MotivoInclusao
        End If

        ' Ctrl is 2 for an included slot and 1 for an "O" or "D" slot. Other operations leave the
        ' flag as it was.
        If pOper = "I" Then
            DPP(pDia).Marcacao.Ctrl(pCT) = 2
        ElseIf pOper = "O" Or pOper = "D" Then
            DPP(pDia).Marcacao.Ctrl(pCT) = 1
        End If

        xMot = pMot
        ' Default texts apply only when no motive arrived or was resolved above.
        If pMot = "" Then
            If pOper = "I" Then
                xMot = "Inclusão de marcação não efetuada"
            ElseIf pOper = "D" Then
                xMot = "Marcação incorreta desconsiderada"
            End If
        End If

        oAFDTTR2.Competencia = REG.Competencia
        oAFDTTR2.NroPIS = REG.PIS
        ' Days outside the period have an empty Data, so the date field is only assigned for dated
        ' days.
        If DPP(pDia).Data <> "" Then oAFDTTR2.DataMarcacao = DPP(pDia).Data
        oAFDTTR2.HoraMarcacao = oHor.ConvInt2Hora(xMarca, "")
        oAFDTTR2.TipoMarcacao = xTipo
        oAFDTTR2.NroSeqEmpregado = xOrdem
        oAFDTTR2.TipoOperacao = pOper ' Sigla da operação realizada
        oAFDTTR2.Motivo = xMot
        oAFDTTR2.CodHorCJEF = DPP(pDia).CodCJEF

        ' An inclusion adds a new TR2 record. Any other operation changes the existing mark found
        ' by PIS, date, the old time pMarca, type and order.
        If pOper = "I" Then
            oAFDMgr.AFDTGravaTR2(oAFDTTR2)
        Else
            If DPP(pDia).Data <> "" Then oAFDMgr.AFDTAlteraMarcacaoTR2(REG.PIS, DPP(pDia).Data, oHor.ConvInt2Hora(pMarca, ""), xTipo, xOrdem)
        End If

    End Sub


    ''' <summary>
    ''' Fills CPTO for every predefined occurrence code with its rubrica and duration. Codes above
    ''' NroOcorrPreDefinidas are ignored.
    ''' </summary>
    Private Sub sCarregaRubricas()
        Dim oOcNew As New o77CadOcorrenciaNew
        Dim lOc As o77Ocorrencia
        Dim i As Short
        Dim j As Short

        ReDim CPTO(oOc.NroOcorrPreDefinidas + 1)

        oOcNew.BDClasse = HSIS.BDClasse
        SetaConexao(oOcNew.BDConexao)
        oOcNew.Carrega(1, 0, "", "", True)
        If Not oOcNew.Ocorrencias Is Nothing Then
            For Each lOc In oOcNew.Ocorrencias
                If lOc.Codigo <= oOc.NroOcorrPreDefinidas Then
                    CPTO(lOc.Codigo).CodRubrica = lOc.CodRubrica
                    CPTO(lOc.Codigo).Duracao = lOc.Duracao
                    CPTO(lOc.Codigo).Acumula = 0
                End If
            Next lOc
        End If
        oOcNew = Nothing

        ' Sets Acumula to 1 on every occurrence whose rubrica is shared with another one. If codes
        ' 3 and 7 both map to rubrica 50, both get 1, while a rubrica used once keeps 0. Rubrica 0
        ' is never grouped.
        For i = 1 To oOc.NroOcorrPreDefinidas
            If CPTO(i).CodRubrica > 0 Then
                For j = 1 To oOc.NroOcorrPreDefinidas
                    If CPTO(j).CodRubrica = CPTO(i).CodRubrica And i <> j Then
                        CPTO(j).Acumula = 1
                    End If
                Next
            End If
        Next

        lOc = Nothing
    End Sub

    ''' <summary>
    ''' Gives each DPP day its date and weekday, and marks it not working when the calendar of its
    ''' horario group has an occurrence on that date.
    ''' </summary>
    Private Sub sMontaCalendario()
        On Error GoTo Err_IndexOutOfRangeException

        Dim oCadHor As New o77CadHorario
        Dim xRs As ADODB.Recordset
        Dim xSQL As String = ""
        Dim d As Short
        Dim xMes As Short
        Dim xAno As Short
        Dim xDia As Short
        Dim xSDia As String
        Dim xWDay As Short
        Dim xOPP As Boolean
        Dim xMesF As Short
        Dim xDiaF As Short
        Dim xOldH As Short
        Dim H As Short
        Dim n As Short
        Dim i As Short
        Dim xTipoOcor As Short
        Dim ErrNumberBoxPrincipal As Short
        Dim lHor As o77Horario

        oCadHor.BDClasse = HSIS.BDClasse
        SetaConexao(oCadHor.BDConexao)

        ' The $[ and @ markers are left for oSQL.CR_Traduz to turn into the dialect of the
        ' database. The range ends one day after mDataTermino.
        xSQL = "SELECT CodGrupo, dia, TipoOcorrencia " & _
            " FROM RGL_HORARIO_CALENDARIO"
        xSQL = xSQL & " WHERE CodEmpresa =$[" & P_EmpHorar & "]"
        xSQL = xSQL & " AND (Dia >= " & " @" & mDataInicio & " AND Dia <= @" & DateAdd6("d", 1, mDataTermino)
        xSQL = xSQL & ") ORDER BY DIA"

        With oSQL
            ' If the translation fails, the error is shown and xRs stays Nothing, so no calendar
            ' rows are loaded.
            If .CR_Traduz(xSQL, False) Then
                xRs = mCnx.Execute(.CR_SQLGerado, , 0)
            Else
                ErrNumberBoxPrincipal = oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: sMontaCalendario.", 0)
            End If
        End With

        d = 0
        If Not xRs Is Nothing Then
            Do While Not xRs.EOF
                d = d + 1
                ' Calendario is 1-based and grows by one element per row. Rows stay in date order
                ' because of the ORDER BY.
                ReDim Preserve Calendario(d)
                Calendario(d).CodGrupo = xRs.Fields("CodGrupo").Value
                Calendario(d).Dia = xRs.Fields("dia").Value
                ' Prefixing "0" makes a Null type read as 0 and "2" read as "02", which converts
                ' to 2.
                Calendario(d).TipoOcor = 0 & xRs.Fields("TipoOcorrencia").Value
                xRs.MoveNext()
            Loop : xRs.Close()
            xRs = Nothing
        End If

        ' All 32 day slots are cleared so that nothing from a previous person or period survives.
        For d = 1 To 32
            DPP(d).Trabalhado = False
            DPP(d).Util = True
            DPP(d).Escalado = False
            DPP(d).Continuacao = False
            DPP(d).Marcacao.T1Entrada = 0
            DPP(d).Marcacao.T1Saida = 0
            DPP(d).Marcacao.T2Entrada = 0
            DPP(d).Marcacao.T2Saida = 0
            DPP(d).Marcacao.TEEntrada = 0
            DPP(d).Marcacao.TESaida = 0
            DPP(d).Marcacao.T4Entrada = 0
            DPP(d).Marcacao.T4Saida = 0
            DPP(d).Marcacao.T5Entrada = 0
            DPP(d).Marcacao.T5Saida = 0
            DPP(d).Marcacao.T6Entrada = 0
            DPP(d).Marcacao.T6Saida = 0
            DPP(d).Marcacao.Sequencia = 0
            DPP(d).Data = ""
            DPP(d).Cont = 0
            DPP(d).DispCalendario = 0
            DPP(d).Processado = 1
            DPP(d).MarcouAntes = False
            DPP(d).Feriado = 0
            DPP(d).Sindicato = ""
        Next

        ' datas e dias
        xDia = PTO.P1DiaI
        xMes = PTO.P1Mes
        xAno = PTO.P1Ano
        ' When the period starts on day 1 it lies in a single month, and day d is simply d of
        ' P1Mes. Otherwise dates run from P1DiaI and move on to P2Mes.
        xOPP = IIf(PTO.P1DiaI > 1, False, True)
        ' se 1a parte tem dias antes, então pega até o inicio dela
        xDiaF = PTO.P2DiaF
        ' For this custom ID the two-month path is always taken, and the last date becomes the day
        ' after mDataTermino.
        If HSIS.CustomID = "CST0095" Then
            xOPP = False
            xDiaF = VB.Day(DateAdd6("d", 1, mDataTermino))
        End If

        H = 1
        xOldH = -1
        ' Loops over PTO.UBound + 1 positions, one more than the number of days in the period.
        For d = 1 To PTO.UBound + 1
            ' ajusta ponteiro de horário
            If DPP(d).HHsPtr <> xOldH Then
                lHor = HHs.Item(DPP(d).HHsPtr)
                xOldH = DPP(d).HHsPtr
            End If
            ' Days whose horario has no code get no date, so they stay empty.
            If Not IsNothing(lHor.CodHorario) Then
                ' 1ª, OPP=True ou 2ª, OPP=False

                If xOPP Then
                    ' 1ª
                    If d <= PTO.P1DiaF Then
                        xSDia = Format6(CStr(d) & "/" & CStr(xMes) & "/" & CStr(xAno), "dd/mm/yyyy")
                    Else
                        xSDia = ""
                    End If
                Else
                    ' 2ª
                    If H = 1 Then
                        ' Example: P1DiaI 21, P1DiaF 31, P2DiaF 20. Position 11 gives 31 of P1Mes.
                        ' At position 12 xDia reaches 32, so it restarts at 1 of P2Mes and the
                        ' dates go on up to day 20.
                        If xDia > PTO.P1DiaF Then xDia = 1 : xMes = PTO.P2Mes : xAno = PTO.P2Ano : H = 2
                        xSDia = Format6(CStr(xDia) & "/" & CStr(xMes) & "/" & CStr(xAno), "dd/mm/yyyy")
                    Else
                        If xDia <= xDiaF Then
                            xSDia = Format6(CStr(xDia) & "/" & CStr(xMes) & "/" & CStr(xAno), "dd/mm/yyyy")
                        Else
                            xSDia = ""
                        End If
                    End If
                End If

                If xSDia <> "" Then
                    ' DPP(0).Cont ends up holding the last position that received a date, and
                    ' sMontaEscalaNew uses it as its loop limit.
                    DPP(0).Cont = d
                    DPP(d).Data = xSDia
                    xWDay = VB6Support.Weekday6(CDate(xSDia), 1)
                    DPP(d).WDay = xWDay

                    xTipoOcor = 0

                    If Not IsNothing(Calendario) Then
                        n = UBound(Calendario)
                        For i = 1 To n
                            ' Relies on the date order of Calendario: the scan stops at the first
                            ' later date. A match also needs the same group as the day's horario.
                            If CDate(Calendario(i).Dia) = CDate(xSDia) And Calendario(i).CodGrupo = lHor.CodGrupo Then
                                xTipoOcor = Calendario(i).TipoOcor
                                Exit For
                            ElseIf CDate(Calendario(i).Dia) > CDate(xSDia) Then
                                Exit For
                            End If
                        Next
                        ' Any non-zero type makes the day not working. Only type 2 sets Feriado to
                        ' 2.
                        If xTipoOcor <> 0 Then
                            DPP(d).Util = False
                            If xTipoOcor = 2 Then
                                DPP(d).Feriado = 2
                            Else
                                DPP(d).Feriado = 0
                            End If
                        End If
                    End If
                End If
            End If

            ' xDia advances even for days without a date, so dates stay aligned with positions.
            xDia = xDia + 1

            'FIX (Existem rotinas que estão processando e durante o processamento o usuário ou outra rotina cancela o processamento)
            DoEvents6()
        Next

        ' Days before the admission date are not working. An admission at position 5 clears days 1
        ' to 4.
        xMes = oPeriodo.GetIndice(REG.DataAdmin) - 1
        If xMes > 0 Then
            For d = 1 To xMes
                DPP(d).Util = False
            Next
        End If

ExitHere:
        oCadHor = Nothing
        Exit Sub

Err_IndexOutOfRangeException:
        ' Logging is skipped when the command line carries /S.
        If InStr(gsCommand, "/S") = 0 Then
            oResPto.CR_GravaTexto(("Erro: " & Err.Number & " - " & Err.Description))
            oResPto.CR_GravaTexto(("Data: " & DPP(d).Data & " - Jornada: " & DPP(d).HHsPtr))
            oResPto.CR_GravaTexto(("Ind: " & d))
        End If

        Resume ExitHere
        Resume

    End Sub

    ''' <summary>
    ''' Builds oPeriodo for the competence and closing day, then copies both parts of the period
    ''' into PTO. UBound holds the total number of days.
    ''' </summary>
    Private Sub sMontaPeriodo()
        oPeriodo = New o77Periodo
        With oPeriodo
            .Monta(REG.Competencia, oParam.DiaFechamPonto)
            PTO.P1Ano = .P1Ano
            PTO.P1DiaI = .P1DiaInicio
            PTO.P1Mes = .P1Mes
            PTO.P1DiaF = .P1DiaFim
            PTO.P1NDias = .P1NDias
            PTO.P2DiaI = .P2DiaInicio
            PTO.P2DiaF = .P2DiaFim
            PTO.P2Mes = .P2Mes
            PTO.P2Ano = .P2Ano
            PTO.P2NDias = .P2NDias
            PTO.UBound = .NDias
        End With

    End Sub

    ''' <summary>
    ''' Applies the employee's scale details to DPP. Each change of horario code adds that horario
    ''' to HHs, and its day-1 journey times are copied into every scaled day. A date that GetIndice
    ''' cannot place, or any error, sets mInterrompe to 1 and stops the routine.
    ''' </summary>
    Private Sub sMontaEscalaNew()
        Dim oEscDet As New o77CadEscDetalheNew
        Dim oCadHis As New o77CadHistoricoHorario
        Dim lDet As o77EscDetalheNew
        Dim lHoras As o77Horario
        Dim HJ As o77HorarioJornada
        Dim d As Short
        Dim oldD As Short = 0
        Dim H As Short = 0
        Dim x As Integer
        Dim xCodHorario As String = ""
        Dim TipoDia As Short
        On Error GoTo Sair

        oEscDet.BDClasse = HSIS.BDClasse
        SetaConexao(oEscDet.BDConexao)
        oEscDet.CodEmpresa = HSIS.CodEmpresa

        oCadHis.BDClasse = HSIS.BDClasse
        SetaConexao(oCadHis.BDConexao)

        ' inclui horários antes da escala
        For x = 1 To DPP(0).Cont
            If DPP(x).TipoHorario = 1 Then
                DPP(x).Util = False
                DPP(x).Compensado = False
                DPP(x).E1 = 0
                DPP(x).S1 = 0
                DPP(x).E2 = 0
                DPP(x).S2 = 0
                DPP(x).Feriado = 0
                DPP(x).Ciclo = 0
            End If
        Next

        H = 0
        oEscDet.CarregaTudo(REG.Competencia, REG.Cracha, mDataInicio, mDataTermino)
        For Each lDet In oEscDet.Detalhes
            ' H is reset to the HHs count on each detail, so a repeated code points at the horario
            ' added last.
            H = HHs.Count
            If xCodHorario <> lDet.CodHorario Then
                xCodHorario = lDet.CodHorario
                lHoras = oCadHor.BuscaHorario(REG.CodEmpresa, lDet.CodHorario)
                ' The journey is read only when the code changes. Later details with the same code
                ' reuse this HJ.
                HJ = oCadHor.GetJornadaDia(lHoras.CodEmpHorario, lHoras.CodHorario, 1, 0)

                ' inclui coleção de horários usada
                HHs.Add(lHoras)
                ' atualiza coleção de ordens de horários
                d = oPeriodo.GetIndice(lDet.DataEscalada)
                ' -9999 means the date cannot be placed in the period, and processing is
                ' interrupted. Dates before the period are clamped to position 1.
                If d = -9999 Then
                    mInterrompe = 1
                    Exit Sub
                ElseIf d > 0 Then
                    H = H + 1 : oldD = d
                Else
                    H = H + 1
                    If (d <= 0 Or H = 1) Then d = 1
                End If
                oldD = d
                ' Every later day of TipoHorario 1, up to 32, inherits the new horario until
                ' another code change reassigns it.
                Do While (oldD <= 32)
                    If DPP(oldD).TipoHorario = 1 Then DPP(oldD).HHsPtr = H
                    oldD += 1
                Loop
            End If

            d = oPeriodo.GetIndice(lDet.DataEscalada)
            If d <= 0 And d <> -9999 Then d = 1
            DPP(d).HHsPtr = H
            DPP(d).Escalado = True
            DPP(d).E1 = HJ.T1Inicio
            DPP(d).S1 = HJ.T1Fim
            DPP(d).E2 = HJ.T2Inicio
            DPP(d).S2 = HJ.T2Fim
            DPP(d).CHJornada = HJ.CalculaCHTurno(0)
            DPP(d).Cruzada = HJ.isCruzada
            DPP(d).Ciclo = 0

            ' 11/02/2013
            If L_LIB.oRegParam.ESCALAHorasNormalExtra = 1 Then

                Dim xDiaCal As Short
                xDiaCal = oCadHor.DiaCalendario(P_EmpHorar, lHoras.CodGrupo, DPP(d).Data)

                DPP(d).Util = True 'não vai allerar de JORNADA pra null aqui, só altera depois o COMPENSAR 
                'pode ser compensado mas será considerado para acumular horas extras
                If xDiaCal = 2 Then
                    DPP(d).Feriado = 2
                Else
                    DPP(d).Feriado = 0
                End If
                DPP(d).Compensado = False

                ' só entra aqui se for 0, ou seja, não for compensado
                ' se for A (não compensar, acumula horas normal), então não entra
                ' só será setado Util = False depois no próximo sMontaPeriodo       
                If HJ.DispensaCalendario = 1 And DPP(d).Util = False And xDiaCal <> 2 Then
                    DPP(d).Util = True 'não vai allerar de JORNADA pra null aqui, só altera depois o NAO COMPENSAR 
                    'mas será considerado para acumular horas extras
                    DPP(d).Compensado = False
                End If
            Else 'ANTES ACUMULAVA AS HORAS QUANDO SE TRABALHA EM FERIADOS EM GERAL E NÃO SEGUIA A OPÇÃO A NO CALENDÁRIO DO RBC
                'quando for reprocessar em dia util que cai no feriado entao ele não atualiza 
                DPP(d).Util = True
            End If

            'FIX (Existem rotinas que estão processando e durante o processamento o usuário ou outra rotina cancela o processamento)
            DoEvents6()
        Next

        'FIX (Existem rotinas que estão processando e durante o processamento o usuário ou outra rotina cancela o processamento)
        DoEvents6()

        ' Days before admission are flagged as not working again, after the scale has set them.
        H = oPeriodo.GetIndice(REG.DataAdmin) - 1
        If H > 0 Then
            For oldD = 1 To H
                DPP(oldD).Util = False
            Next
        End If

        oEscDet = Nothing
        Exit Sub

    ' Any error interrupts processing and is reported with the routine's name.
    Sair:
        mInterrompe = 1
        MsgBox6(Err.Number & " - " & Err.Description, MsgBoxStyle.Critical, "sMontaEscalaNew")

    End Sub
	
#Region "Deprecated"
	''' <summary>
	''' Has no body, so nothing is initialized here.
	''' </summary>
	Private Sub Class_Initialize_VB6()

    End Sub
#End Region
End Class
