' Builds a repeating work-and-rest rotation for a scale code, previews it over the days of one
' period, and saves it for that period and optionally for several following months.
' CmdVisualiza_Click fills the per-day horario labels from three work/rest blocks. It also builds
' the form field mLinhaEscalas, a semicolon list of horario codes used later for replication, and
' enables CbReplica. cmdProcessa_Click deletes the existing rows for the affected competencias,
' then inserts a header row, one pattern row per scheduled day and one detail row per active
' person for each such day. mDataInicio and mDataTermino hold the period bounds and are
' overwritten during replication, so the screen period is lost after a replicated run.
#Region "Imports"
Imports VBLibrary
#End Region

Partial Friend Class f77EscalaPorTurmaNew
    Inherits VB6Form

#Region "Variaveis"

#End Region

#Region "Controles"

#End Region

#Region "Exibe"
    ''' <summary>
    ''' Resets the toolbar state and clears the calendar labels before showing the form; 0 is the
    ''' VB6 modeless style.
    ''' </summary>
    Public Sub Exibe()
        CRTBAR1.CR_SetBarra("0000001")
        sLimpaEscala()
        Me.Show(0, Nothing)
    End Sub
#End Region

#Region "FUNCOES/SUB's"
    ''' <summary>
    ''' Enables or disables the scale frame together with its caption label, so both change state at
    ''' once.
    ''' </summary>
    Private Sub sSetFrame(ByVal pModo As Boolean)
        frEscala.Enabled = pModo
        Label4.Enabled = pModo
    End Sub

    ''' <summary>
    ''' Blanks the two month captions, the five colour legend labels and every day column from 1 to
    ''' 31 (weekday, day number, horario), restoring the default background on the day and colour
    ''' labels; called on opening and after a completed process.
    ''' </summary>
    Private Sub sLimpaEscala()
10000:  On Error GoTo Trata_Erro

10005:  Dim vVL_Erro As Object
10010:
10015:  lblMes1.Caption = ""
10020:  lblMes2.Caption = ""
10025:  For xCol As Int16 = 0 To 4
10030:      lblCor(xCol).BackColor = System.Drawing.SystemColors.HighlightText
10035:      lblCor(xCol).Caption = ""
10040:  Next

10045:  For xCol As Int16 = 1 To 31
10050:      lblDiaSemana(xCol).Caption = ""
10055:      lblDia(xCol).Caption = ""
10060:      lblHorario(xCol).Caption = ""
10065:      lblDia(xCol).BackColor = System.Drawing.SystemColors.HighlightText
10070:  Next

10075:
Sair:
10080:  Exit Sub

10085:
' Shows the error with the failing statement's label taken from Erl; choosing Ignore resumes at
' the next statement, any other answer leaves the sub.
Trata_Erro:
10090:  vVL_Erro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "sLimpaEscala - Linha: " & Erl(), vbOKOnly)
10095:  If vVL_Erro = vbIgnore Then Resume Next
10100:  Resume Sair
    End Sub

#End Region

#Region "Botão Buscar"
    ''' <summary>
    ''' Opens the PL1 lookup list over CPA_ESCALA for the current company, listing distinct scale
    ''' codes with their descriptions.
    ''' </summary>
    Private Sub cmdBuscaEscalas_Click() Handles cmdBuscaEscalas.Click
        Dim vSQL As String = "CPA_ESCALA " & _
                            "WHERE CodEmpresa = '" & HSIS.CodEmpresa & "'"

        PL1.Indice = 1
        PL1.Tipo = Tipo_Lista
        PL1.Titulo = "Escalas"
        PL1.Campo1 = "distinct CodEscala"
        PL1.Campo2 = "Descricao"
        PL1.Sql = vSQL
        PL1.Ativa()
    End Sub


#End Region

#Region "Botão Processar Escala"
    ''' <summary>
    ''' Saves the schedule. It validates input, wipes earlier data for the target competencias, and
    ''' writes the screen period day by day. If CbReplica is above zero, it then writes that many
    ''' following months from mLinhaEscalas. Each saved day gets one CPA_ESCALA_PADRAO row plus one
    ''' detail row per active person in the scale.
    ''' </summary>
    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        Dim vDataEscala As Date
        Dim vCol As Object
        Dim vColuna As Int16
        Dim ErrX As Object
        Dim vLinha As Integer
        Dim vIncProg As Single
        Dim vHorario As String = ""
        Dim vLinha_SQL As String = ""
        Dim vRsTemp As ADODB.Recordset
        Dim vCount As Integer
        Dim ArrayHorarios() As String
        Dim vNumPeriodo As Int16
        Dim vAchouHorario As Boolean = False
        Dim vCodEscalaSQL As String
        Dim vCompetenciaSQL As String

        ' Requires the include privilege before any validation or database work is done.
        If CR_f76ChecaUsrPriv(sUsrPrivInd, crIncluir, 0) = False Then Exit Sub

        ' Both period bounds and a numeric competencia (YYYYMM) must be present; later date
        ' arithmetic splits the competencia into its first four and last two characters.
        If lblDataInicio.Caption = "" Then
            ErrX = oErr.CR_ExibeErros(22, "", vbCritical, "Crítica", 1)
            Exit Sub
        End If

        If lblDataTermino.Caption = "" Then
            ErrX = oErr.CR_ExibeErros(22, "", vbCritical, "Crítica", 1)
            Exit Sub
        End If

        If Trim(txCodEscala.Text) = "" Then
            VB6Methods.MsgBox6("Informe o Código da escala", vbOKOnly + vbInformation, "AVISO")
            Exit Sub
        End If

        If Trim(txDescricao.Text) = "" Then
            VB6Methods.MsgBox6("Informe a Descrição da escala", vbOKOnly + vbInformation, "AVISO")
            Exit Sub
        End If

        If Not IsNumeric(txCompetencia.Text) Then
            ErrX = oErr.CR_ExibeErros(22, "", vbCritical, "Crítica", 1)
            Exit Sub
        End If

        With oProgresso
            .CR_iAtivaGlobal = False
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Salvando Escalas de Serviço Padrão"
            .CR_iTituloProcesso = "Processando..."
        End With

        ' At least one column between 1 and PTO.UBound must carry a horario, otherwise the run is
        ' refused before anything is deleted.
        For vColuna = 1 To PTO.UBound
            If Not Trim(lblHorario(vColuna).Caption) = "" Then
                vAchouHorario = True
            End If
        Next

        If Not vAchouHorario Then
            VB6Methods.MsgBox6("Nenhum horário escalado.", vbInformation + vbOKOnly, "AVISO")
            Exit Sub
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' The code is quote-doubled for the SQL literals; CInt turns the competencia into a plain
        ' number, dropping any leading zeros or spaces.
        vCodEscalaSQL = Replace(txCodEscala.Text, "'", "''")
        vCompetenciaSQL = CStr(CInt(txCompetencia.Text))

        'Apaga a Escala da CPA_ESCALA
        vLinha_SQL = "delete from CPA_ESCALA " & _
                        "where CodEmpresa='" & HSIS.CodEmpresa & "'" & _
                        " and CodEscala='" & vCodEscalaSQL & "'"

        ' With no replica only the typed competencia is deleted; otherwise the range runs through
        ' the last replicated month. Example: 202311 with replica 3 becomes 01/11/2023, plus three
        ' months gives 01/02/2024, so rows from 202311 to 202402 are removed.
        If CbReplica.Text = 0 Then
            vLinha_SQL = vLinha_SQL & " and Competencia = " & vCompetenciaSQL
        Else
            vLinha_SQL = vLinha_SQL & " and (Competencia >= " & vCompetenciaSQL
            vLinha_SQL = vLinha_SQL & " and Competencia <= " & VB6Methods.Format6(DateAdd("m", Val(CbReplica.Text), VB6Methods.CDate6("01/" & Strings.Right(txCompetencia.Text, 2) & "/" & Strings.Left(txCompetencia.Text, 4))), "YYYYMM", 0, 0) & ")"
        End If

        ' Deleting before inserting means rerunning for the same code and competencias replaces
        ' the earlier rows instead of adding to them.
        HSIS.BDConexao.Execute(vLinha_SQL)

        'Apaga a Escala da CPA_ESCALA_PADRAO
        vLinha_SQL = "delete from CPA_ESCALA_PADRAO " & _
                       "where CodEmpresa='" & HSIS.CodEmpresa & "'" & _
                       " and CodEscala='" & vCodEscalaSQL & "'"

        If CbReplica.Text = 0 Then
            vLinha_SQL = vLinha_SQL & " and Competencia = " & vCompetenciaSQL
        Else
            vLinha_SQL = vLinha_SQL & " and (Competencia >= " & vCompetenciaSQL
            vLinha_SQL = vLinha_SQL & " and Competencia <= " & VB6Methods.Format6(DateAdd("m", Val(CbReplica.Text), VB6Methods.CDate6("01/" & Strings.Right(txCompetencia.Text, 2) & "/" & Strings.Left(txCompetencia.Text, 4))), "YYYYMM", 0, 0) & ")"
        End If

        HSIS.BDConexao.Execute(vLinha_SQL)

        ' Active people of the scale for this company: those joined through MATRICULA_EXTERNA
        ' whose last situation is not '3'.
        vLinha_SQL = "Select CPA_PESSOA.* from CPA_PESSOA, MATRICULA_EXTERNA" & _
                     " where codEscala = '" & vCodEscalaSQL & "'" & _
                     " and CodPessoa = mteCodPessoa" & _
                     " and mteUltSituacao<>'3'" & _
                     " and mteCodEmpresa='" & HSIS.CodEmpresa & "'"

        vRsTemp = HSIS.BDConexao.Execute(vLinha_SQL, , 0)

        If Not vRsTemp.EOF Then
            While Not vRsTemp.EOF

                'Limpa todas as escalas caso a replica estiver marcada
                'APAGA A ESCALAÇÃO/PIVOT (CPA_ESCALA)
                oEscDet.CodEmpresa = HSIS.CodEmpresa
                ' Each person's existing detail is cleared for the base competencia first, then
                ' for every replicated one.
                oEscDet.Competencia = CInt(txCompetencia.Text)
                oEscDet.Cracha = CStr(vRsTemp.Fields("Cracha").Value)

                oCadEscDet.CodEmpresa = HSIS.CodEmpresa
                oCadEscDet.LimpaEscalaAtual(oEscDet)

                'LIMPA A ESCALA DO RESTO DAS COMPETENCIAS PARA A REPLICA
                vCount = Val(txCompetencia.Text)
                If Val(CbReplica.Text) > 0 Then
                    ' Month step in YYYYMM form: adding 1 to 202312 gives 202313, which is rolled
                    ' over to 2024 & "01" = 202401.
                    For vNumPeriodo = 1 To Val(CbReplica.Text)
                        vCount = Val(vCount) + 1
                        If Strings.Right(vCount, 2) = "13" Then
                            vCount = Val(Strings.Left(vCount, 4)) + 1 & "01"
                        End If

                        oEscDet.Competencia = vCount
                        oCadEscDet.LimpaEscalaAtual(oEscDet)
                    Next
                End If

                vRsTemp.MoveNext()
            End While
        End If

        vRsTemp.Close()
        ' The screen period starts at mDataInicio and each column from 1 to PTO.UBound stands for
        ' the next consecutive day; the date advances even for blank columns, keeping columns and
        ' dates aligned.
        vDataEscala = VB6Methods.CDate6(mDataInicio)
        ' Progress rises by an equal share per column, reaching 100 at the last one.
        vIncProg = 100 / PTO.UBound
        vLinha = 0

        'INSERE EM CPA_ESCALA...
        vLinha_SQL = "Insert into CPA_ESCALA " & _
                         "values ('" & HSIS.CodEmpresa & "'," & _
                         vCompetenciaSQL & ",'" & _
                         vCodEscalaSQL & "','" & _
                         oLib.CR_fCheckTexto(txDescricao.Text) & "')"

        ' The header row for the base competencia is written once, before any day rows.
        HSIS.BDConexao.Execute(vLinha_SQL)

        For vColuna = 1 To PTO.UBound
            If Not Trim(lblHorario(vColuna).Caption) = "" Then
                ' Matches the label's code against column 0 of GridHorario and takes the value in
                ' column 1; that value, not the label text, is what gets stored.
                For vCol = 1 To GridHorario.Rows - 1
                    GridHorario.Col = 0
                    GridHorario.Row = vCol
                    If GridHorario.Text = lblHorario(vColuna).Caption Then
                        vHorario = GridHorario.TextMatrix(vCol, 1)
                        Exit For
                    End If
                Next

                'INSERE EM CPA_ESCALA_PADRAO...
                vLinha_SQL = "Insert into CPA_ESCALA_PADRAO " & _
                                 "values ('" & HSIS.CodEmpresa & "','" & _
                                 vCodEscalaSQL & "'," & vCompetenciaSQL & "," & _
                                 oLib.CR_FormatData(vDataEscala, HSIS.BDClasse) & ",'" & _
                                 Replace(vHorario, "'", "''") & "')"

                HSIS.BDConexao.Execute(vLinha_SQL)

                vLinha_SQL = "Select CPA_PESSOA.* from CPA_PESSOA, MATRICULA_EXTERNA" & _
                             " where codEscala = '" & vCodEscalaSQL & "'" & _
                             " and CodPessoa = mteCodPessoa" & _
                             " and mteUltSituacao<>'3'" & _
                             " and mteCodEmpresa='" & HSIS.CodEmpresa & "'"

                ' The person query is rerun for each scheduled day, so every active person gets
                ' one detail row per day, created with Cumprida set to 0.
                vRsTemp = HSIS.BDConexao.Execute(vLinha_SQL, , 0)

                If Not vRsTemp.EOF Then
                    While Not vRsTemp.EOF

                        'INSERE EM CPA_ESCALA
                        oEscDet.CodEmpresa = HSIS.CodEmpresa
                        oEscDet.Competencia = CInt(txCompetencia.Text)
                        oEscDet.CodHorario = vHorario
                        oEscDet.Cracha = CStr(vRsTemp.Fields("Cracha").Value)
                        oEscDet.DataEscalada = vDataEscala
                        oEscDet.Cumprida = 0

                        oCadEscDet.CodEmpresa = HSIS.CodEmpresa
                        oCadEscDet.Inclui(oEscDet)

                        vRsTemp.MoveNext()
                    End While
                End If
                vRsTemp.Close()
            End If

            vDataEscala = VB6VariantMethods.DateAdd6("D", 1, vDataEscala)
            vLinha = vLinha + 1

            Call oProgresso.CR_SetProgresso("", vLinha * vIncProg)
        Next

        'REPLICA
        If Val(CbReplica.Text) > 0 Then
            ' mLinhaEscalas begins with one empty entry for each column from 1 to the chosen first
            ' day, so entry n of this array sits on the same rotation step as screen column n.
            ArrayHorarios = VB6Methods.Split6(mLinhaEscalas, ";", -1, CompareMethod.Binary)

            'para replica...
            vCount = Val(txCompetencia.Text)
            ' The first progress window is closed and a new one opened, now advancing once per
            ' replicated month.
            oProgresso.CR_Termina()
            With oProgresso
                .CR_iAtivaGlobal = False
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Replicando Escalas de Serviço"
                .CR_iTituloProcesso = "Processando..."
            End With
            Me.Refresh()
            ' Each replicated month is an equal share of the progress bar.
            vIncProg = 100 / Val(CbReplica.Text)
            vLinha = 0

            For vNumPeriodo = 1 To Val(CbReplica.Text)

                vCount = Val(vCount) + 1
                ' Same YYYYMM rollover as in the clearing loop, so both walk the same months.
                If Strings.Right(vCount, 2) = "13" Then
                    vCount = Val(Strings.Left(vCount, 4)) + 1 & "01"
                End If

                ' oPeriodo turns the competencia and the closing-day parameter into the period's
                ' start and end dates, which replace mDataInicio and mDataTermino.
                Call oPeriodo.Monta(vCount, L_LIB.oRegParam.DiaFechamPonto)
                mDataInicio = oPeriodo.DataInicio
                mDataTermino = oPeriodo.DataTermino

                vLinha_SQL = "Insert into CPA_ESCALA " & _
                                 "values ('" & HSIS.CodEmpresa & "'," & _
                                 vCount & ",'" & _
                                 vCodEscalaSQL & "','" & _
                                 oLib.CR_fCheckTexto(txDescricao.Text) & "')"

                HSIS.BDConexao.Execute(vLinha_SQL)

                ' Both ends are included: a period from 16/01 to 15/02 differs by 30 days, so 31
                ' days are processed.
                For vDia As Double = 0 To (Convert.ToDateTime(mDataTermino) - Convert.ToDateTime(mDataInicio)).Days
                    vDataEscala = Convert.ToDateTime(mDataInicio).AddDays(vDia)
                    ' vColuna is not reset here; after the first loop it stands at PTO.UBound + 1,
                    ' so the first replicated day continues the rotation right after the last
                    ' screen column.
                    vHorario = ArrayHorarios(vColuna)

                    ' An empty entry is a rest day and writes no rows.
                    If vHorario <> "" Then

                        For vCol = 1 To GridHorario.Rows - 1
                            GridHorario.Col = 0
                            GridHorario.Row = vCol
                            ' The rotation holds the codes shown on screen, so each is translated
                            ' through GridHorario just as in the first pass.
                            If GridHorario.Text = vHorario Then
                                vHorario = GridHorario.TextMatrix(vCol, 1)
                                Exit For
                            End If
                        Next

                        'INSERE EM CPA_ESCALA_PADRAO...
                        vLinha_SQL = "Insert into CPA_ESCALA_PADRAO " & _
                                         "values ('" & HSIS.CodEmpresa & "','" & _
                                         vCodEscalaSQL & "'," & vCount & "," & _
                                         oLib.CR_FormatData(vDataEscala, HSIS.BDClasse) & ",'" & _
                                         Replace(vHorario, "'", "''") & "')"

                        HSIS.BDConexao.Execute(vLinha_SQL)

                        vLinha_SQL = "Select CPA_PESSOA.* from CPA_PESSOA, MATRICULA_EXTERNA" & _
                                     " where codEscala = '" & vCodEscalaSQL & "'" & _
                                     " and CodPessoa = mteCodPessoa" & _
                                     " and mteUltSituacao<>'3'" & _
                                     " and mteCodEmpresa='" & HSIS.CodEmpresa & "'"

                        vRsTemp = HSIS.BDConexao.Execute(vLinha_SQL, , 0)

                        If Not vRsTemp.EOF Then
                            While Not vRsTemp.EOF

                                'INSERE EM CPA_ESCALA
                                oEscDet.CodEmpresa = HSIS.CodEmpresa
                                oEscDet.Competencia = vCount
                                oEscDet.CodHorario = vHorario
                                oEscDet.Cracha = CStr(vRsTemp.Fields("Cracha").Value)
                                oEscDet.DataEscalada = vDataEscala
                                oEscDet.Cumprida = 0

                                oCadEscDet.CodEmpresa = HSIS.CodEmpresa
                                oCadEscDet.Inclui(oEscDet)

                                vRsTemp.MoveNext()
                            End While
                        End If
                        vRsTemp.Close()
                    End If

                    ' Advances on rest days too and carries across months, so each day of every
                    ' replicated period takes the next rotation entry.
                    vColuna = vColuna + 1
                Next
                vLinha = vLinha + 1
                ' Progress rises by one month's share after each replicated month.
                Call oProgresso.CR_SetProgresso("", vLinha * vIncProg)
            Next
        End If

        oProgresso.CR_Termina()

        ' Clears the preview after saving; since processing requires filled horario labels,
        ' another run needs the labels filled again.
        sLimpaEscala()

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        VB6Methods.MsgBox6("Processo Concluído", vbOKOnly + vbInformation + vbApplicationModal, "AVISO")

    End Sub
#End Region

#Region "Botao para Carregar a escala padrão para o vetor"
    ''' <summary>
    ''' Builds the rotation from three blocks. Each block is a number of work days on one horario
    ''' (CbDiasTrab, cbHorario) followed by a number of rest days (CbDiasFolga). After block 2's
    ''' rest the cycle restarts at block 0. It writes the preview into lblHorario from the chosen
    ''' first day, and a list for replication into mLinhaEscalas.
    ''' </summary>
    Private Sub CmdVisualiza_Click() Handles CmdVisualiza.Click
        Dim vColuna As Int16
        Dim vSeg_Trab1 As Int16 = 0
        Dim vTer_Trab1 As Int16 = 0
        Dim vQua_Trab1 As Int16 = 0
        Dim vTer_Fol1 As Int16 = 0
        Dim vQua_Fol1 As Int16 = 0
        Dim vQui_Fol1 As Int16 = 0
        Dim vPrimeiroDia As Int16

        'Limpa Horarios
        For vColuna = 1 To 31
            lblHorario(vColuna).Caption = ""
        Next

        'Popula o vetor com os dados da tela...
        mLinhaEscalas = ""
        ' Looks for the column whose day number equals CbDiaInicio, adding one empty entry to
        ' mLinhaEscalas for each column passed, that column included.
        For vColuna = 1 To 31
            lblHorario(vColuna).Caption = ""
            mLinhaEscalas = mLinhaEscalas & ";"
            If Val(lblDia(vColuna).Caption) = Val(CbDiaInicio.Text) Then
                vPrimeiroDia = vColuna
                Exit For
            End If
        Next


        ' Blank day columns are skipped without moving the rotation, so only real dates use up
        ' cycle steps.
        For vColuna = vPrimeiroDia To 31
            If Not lblDia(vColuna).Caption = "" Then
                vSeg_Trab1 = vSeg_Trab1 + 1

                ' Example with 2 work days and 1 rest day in block 0 and zero everywhere else: H0,
                ' H0, rest, then every later test fails and the final branch starts a new cycle
                ' with H0, giving H0 H0 rest repeating.
                If vSeg_Trab1 <= CbDiasTrab(0).Text Then
                    lblHorario(vColuna).Caption = cbHorario(0).Text
                Else
                    If vTer_Fol1 < CbDiasFolga(0).Text Then
                        vTer_Fol1 = vTer_Fol1 + 1
                    Else
                        If vTer_Trab1 < CbDiasTrab(1).Text Then
                            vTer_Trab1 = vTer_Trab1 + 1
                            lblHorario(vColuna).Caption = cbHorario(1).Text
                        Else
                            If vQua_Fol1 < CbDiasFolga(1).Text Then
                                vQua_Fol1 = vQua_Fol1 + 1
                            Else
                                vQua_Trab1 = vQua_Trab1 + 1
                                If vQua_Trab1 <= CbDiasTrab(2).Text Then
                                    lblHorario(vColuna).Caption = cbHorario(2).Text
                                Else
                                    If vQui_Fol1 < CbDiasFolga(2).Text Then
                                        vQui_Fol1 = vQui_Fol1 + 1
                                    Else
                                        lblHorario(vColuna).Caption = cbHorario(0).Text
                                        vTer_Trab1 = 0
                                        vQua_Fol1 = 0
                                        ' The restart day is itself the first work day of block 0,
                                        ' hence 1 rather than 0.
                                        vSeg_Trab1 = 1
                                        vTer_Fol1 = 0
                                        vQua_Trab1 = 0
                                        vQui_Fol1 = 0
                                    End If
                                End If
                            End If
                        End If

                    End If

                End If

            End If


        Next

        ' The counters restart so the replication list begins at cycle day one, the step the
        ' preview gave to the chosen first day.
        vSeg_Trab1 = 0
        vTer_Fol1 = 0
        vTer_Trab1 = 0
        vQua_Fol1 = 0
        vQua_Trab1 = 0
        vQui_Fol1 = 0

        ' Generates 403 entries with the same rules as the preview, but rest days become empty
        ' entries instead of being skipped. Replication reads one entry per day, so the offset
        ' plus all replicated days must stay within this list.
        For vColuna = 1 To 403

            vSeg_Trab1 = vSeg_Trab1 + 1

            If vSeg_Trab1 <= CbDiasTrab(0).Text Then
                mLinhaEscalas = mLinhaEscalas & cbHorario(0).Text & ";"
            Else
                If vTer_Fol1 < CbDiasFolga(0).Text Then
                    vTer_Fol1 = vTer_Fol1 + 1
                    mLinhaEscalas = mLinhaEscalas & ";"
                Else
                    If vTer_Trab1 < CbDiasTrab(1).Text Then
                        vTer_Trab1 = vTer_Trab1 + 1
                        mLinhaEscalas = mLinhaEscalas & cbHorario(1).Text & ";"
                    Else
                        If vQua_Fol1 < CbDiasFolga(1).Text Then
                            vQua_Fol1 = vQua_Fol1 + 1
                            mLinhaEscalas = mLinhaEscalas & ";"
                        Else
                            vQua_Trab1 = vQua_Trab1 + 1
                            If vQua_Trab1 <= CbDiasTrab(2).Text Then
                                mLinhaEscalas = mLinhaEscalas & cbHorario(2).Text & ";"
                            Else
                                If vQui_Fol1 < CbDiasFolga(2).Text Then
                                    vQui_Fol1 = vQui_Fol1 + 1
                                    mLinhaEscalas = mLinhaEscalas & ";"
                                Else
                                    mLinhaEscalas = mLinhaEscalas & cbHorario(0).Text & ";"
                                    vTer_Trab1 = 0
                                    vQua_Fol1 = 0
                                    vSeg_Trab1 = 1
                                    vTer_Fol1 = 0
                                    vQua_Trab1 = 0
                                    vQui_Fol1 = 0
                                End If
                            End If
                        End If
                    End If

                End If

            End If
        Next

        ' Replication is enabled now that mLinhaEscalas holds a rotation.
        CbReplica.Enabled = True
    End Sub
#End Region

#Region "Tratamento de opções da toolBar"
    ''' <summary>
    ''' SAI unloads the form and returns at once. IMPRIME prints, after which the pointer is reset
    ''' to the arrow. Any error shows a message and then takes the same exit.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "IMPRIME"
                sImprime()

        End Select

Exit_Cr_tbar_Clicado:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrataErro:
        Call CR_s77ExibeMsg(Err, "Operação")
        Resume Exit_Cr_tbar_Clicado
        Resume
    End Sub
#End Region

End Class
