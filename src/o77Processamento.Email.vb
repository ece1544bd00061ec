' Checks whether a person's time-clock occurrences in the period exceed a limit configured for
' their union, and if so queues at most one warning e-mail per day. sGeraEmail reads the union's
' rows in cpa_ocorrencia_Email to build a comma list of occurrence codes and the limit, works out
' the date range, and hands both to BuscaOcorEmail. BuscaOcorEmail checks the e-mail set-up, sums
' the values of matching occurrences, and records the send in EML_AVISO before queuing the message
' through HMailLib. fBuscaEmailSuperv supplies the supervisor's address. Person, union and
' parameters come from the oPessoa, REG and oRegParam objects the routines share.
Imports VBLibrary.VB6Methods

Friend Partial Class o77Processamento

    ''' <summary>
    ''' Any error in this routine is shown in a message box, and control resumes at the cleanup
    ''' label, so the recordset is closed on both the normal and the failed path.
    ''' </summary>
    Sub sGeraEmail()

        Dim ItemAtual As Stack(Of Integer)
        Dim I As Integer

        Dim rs As ADODB.Recordset
        Dim sSql As String
        Dim sOcor As String
        Dim dtOcorIni As Date
        Dim dtOcorFim As Date
        Dim I_FimMes As Integer
        Dim dtConteudo As Date

        Dim iMinutos As Short
        Dim Valor As Double

        ItemAtual = New Stack(Of Integer)

        On Error GoTo erro_GeraEmail

        Dim oCartao As New o77CartaoPonto
        Dim oDiaOcorrencia As New o77DiaOcorrencia

        oCartao.BDClasse = HSIS.BDClasse
        SetaConexao(oCartao.BDConexao)

        With oDiaOcorrencia
            .CodPessoa = REG.IUP
            .Competencia = REG.Competencia
        End With

        ' sOcor starts empty so the loop can append "code," for each row; the trailing comma is
        ' removed after the loop.
        sOcor = ""

        sSql = "select CodigoOcor, Quantidade" & _
               " from cpa_ocorrencia_Email where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'"

        rs = HSIS.BDConexao.Execute(sSql)

        ' With no parameter rows for the union there is nothing to check, so control jumps
        ' straight to cleanup and BuscaOcorEmail is never called.
        If rs.EOF = False Then
            While rs.EOF = False
                sOcor = sOcor & rs("CodigoOcor").Value & ","

                ' Each row overwrites iMinutos, so with several rows the limit used is the
                ' Quantidade of the last row read: rows with 40 then 60 leave 60.
                iMinutos = rs("Quantidade").Value
                rs.MoveNext()
            End While
        Else
            GoTo erro_GeraEmail_Fim
        End If

        ' Drops the trailing comma, so "5,12," becomes "5,12", ready for the SQL IN lists built in
        ' BuscaOcorEmail.
        sOcor = Left(sOcor, Len6(sOcor) - 1)


        '5. DtInicio
        If Val(oRegParam.DiaFechamPonto) = 0 Then
            '- se competencia = números
            dtOcorIni = CDate6("01/" & Right(REG.Competencia, 2) & "/" & Left(REG.Competencia, 4))

            '- se competencia = números
            dtOcorFim = CDate6(oLib.CR_fUltimoDiaMes(Right(REG.Competencia, 2), _
                                                     Left(REG.Competencia, 4)) & _
                               "/" & Right(REG.Competencia, 2) & _
                               "/" & Left(REG.Competencia, 4))
        Else
            ' When a closing day is configured, the period bounds come from mDataInicio and
            ' mDataTermino. Otherwise, in the branch above, the range is the calendar month of
            ' REG.Competencia, read as a four-digit year followed by a two-digit month. For
            ' example, "202402" gives a start of 01/02/2024 and an end on the day returned by
            ' CR_fUltimoDiaMes for month 02 of 2024.
            dtOcorIni = mDataInicio
            dtOcorFim = mDataTermino
        End If

        ' Dates are passed as strings and formatted for the database inside BuscaOcorEmail. Valor
        ' starts at zero here and is passed by reference.
        BuscaOcorEmail(CStr(dtOcorIni), CStr(dtOcorFim), sOcor, Valor, iMinutos, oDiaOcorrencia, oPeriodo)

' rs is still Nothing if the error happened before the first query ran, hence the check before
' closing.
erro_GeraEmail_Fim:
        If Not (rs Is Nothing) Then rs.Close()
        rs = Nothing
        Exit Sub

erro_GeraEmail:
        ' Reports the error and resumes at the cleanup label rather than at the failing line.
        MsgBox6(Err.Number & " - " & Err.Description, MsgBoxStyle.Critical, "sGeraEmail")
        Resume erro_GeraEmail_Fim

    End Sub

    ''' <summary>
    ''' Sums ValorOcorrencia over the person's occurrences between dtOcrI and dtOcrF whose codes are
    ''' in sOcor and that pass the union and person-type rules, then compares the total with
    ''' iMinutos.
    ''' </summary>
    Private Sub BuscaOcorEmail(ByVal dtOcrI As String, _
                          ByVal dtOcrF As String, _
                          ByVal sOcor As String, _
                          ByRef Valor As Double, _
                          ByRef iMinutos As Integer, _
                          ByRef oDO As o77DiaOcorrencia, _
                          ByVal oPeriodo As o77Periodo)
        Dim oCartao As New o77CartaoPonto
        Dim oHorario As New o77Horario
        Dim Campos As String
        Dim Enviar As Boolean = False

        Dim rs As ADODB.Recordset
        Dim rsOcor As ADODB.Recordset
        Dim rsPar As ADODB.Recordset

        Dim oEmailNovo As New o77EmailNovo

        Dim oModoSegur As New o77CadCadastroEmail(HSIS.BDConexao)
        Dim oCadModoSegur As o77CadastroEmail
        Dim oServidorEmail As New o77CadServidor(HSIS.BDConexao)
        Dim oEmailCorpor As New o77CadEmailCorpor(HSIS.BDConexao)

        oCartao.BDClasse = HSIS.BDClasse
        SetaConexao(oCartao.BDConexao)

        oEmailNovo.BDClasse = HSIS.BDClasse
        SetaConexao(oEmailNovo.BDConexao)

        ' Each of the three set-up checks stops the routine with a message before any query runs.
        ' They require an enabled e-mail type 13, an enabled server, and a corporate e-mail for
        ' that type.
        oCadModoSegur = oModoSegur.CarregaHabilitado(13)
        If oCadModoSegur Is Nothing Then
            Call MsgBox6("Nenhum tipo de e-mail habilitado, Cadastre o tipo de e-mail 13 ou desabilite o parâmetro 75.", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        If oServidorEmail.CarregaHabilitado Is Nothing Then
            Call MsgBox6("Nenhum servidor de e-mail habilitado!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        With oEmailCorpor
            .Carrega(oCadModoSegur.CodEmailCorp)
            If .EmailsCorpor Is Nothing Then
                Call MsgBox6("Nenhum e-mail corporativo cadastrado!", MsgBoxStyle.Critical, "Crítica")
                Exit Sub
            Else
                Dim oItemCorpor = oEmailCorpor(1)
            End If
        End With

        '- busca as datas marcadas que possuem ocorrencia

        Campos = "SELECT CodOcorrencia, ValorOcorrencia FROM CPA_OCORRENCIA_PONTO OP, CPA_IMAGEM_PONTO IP"
        ' Joins each occurrence to its time-clock image on person, competence and index so the
        ' date filter can use the image's DataMarcada. sOcor is inserted unquoted, so it must be
        ' the bare comma list built by sGeraEmail.
        Campos = Campos & " WHERE OP.CodPessoa = " & oPessoa.CodPessoa
        Campos = Campos & " AND OP.CodPessoa = IP.CodPessoa"
        Campos = Campos & " AND OP.Competencia = IP.Competencia"
        Campos = Campos & " AND OP.Indice = IP.Indice"
        Campos = Campos & " AND IP.DataMarcada BETWEEN " & oLib.CR_FormatData(dtOcrI, HSIS.BDClasse)
        Campos = Campos & " AND " & oLib.CR_FormatData(dtOcrF, HSIS.BDClasse)
        Campos = Campos & " AND OP.CodOcorrencia IN (" & sOcor & ")"

        rsOcor = HSIS.BDConexao.Execute(Campos)
        If rsOcor.EOF = False Then
            While rsOcor.EOF = False

                ' The parameter rows are re-read for every occurrence row. A row matching code,
                ' union and person type exactly marks the occurrence for sending and jumps past
                ' the second check.
                Campos = "select CodigoOcor, SindicatoOcor, TpPessoaOcor from cpa_ocorrencia_Email where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'"
                rsPar = HSIS.BDConexao.Execute(Campos)
                While rsPar.EOF = False
                    'simples = ok
                    'completo = ok
                    If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("CodigoOcor").Value And
                    rsPar.Fields("SindicatoOcor").Value = oPessoa.CodSindicato And
                    rsPar.Fields("TpPessoaOcor").Value = oPessoa.TpPes Then
                        Enviar = True
                        GoTo VerificaEnvio
                    End If
                    'Sindicato
                    If oRegParam.TipoAbragOcor = 0 Then
                        If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("CodigoOcor").Value And
                    rsPar.Fields("SindicatoOcor").Value = oPessoa.CodSindicato And
                    rsPar.Fields("TpPessoaOcor").Value = "XX" Then
                            Enviar = True
                        End If
                    Else
                        'TipoPessoa
                        If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("CodigoOcor").Value And
                    rsPar.Fields("SindicatoOcor").Value = "XXX" And
                    rsPar.Fields("TpPessoaOcor").Value = oPessoa.TpPes Then
                            Enviar = True
                        End If
                    End If
                    '(geral)
                    If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("CodigoOcor").Value And
                    rsPar.Fields("SindicatoOcor").Value = "XXX" And
                    rsPar.Fields("TpPessoaOcor").Value = "XX" Then
                        Enviar = True
                    End If
                    rsPar.MoveNext()
                End While
                rsPar.Close()

                ' The second pass lists occurrence definitions whose codes are in sOcor and that
                ' have no cpa_ocorrencia_Email row for the same code, union and person type. A
                ' match here under the same rules resets Enviar to False, so such a definition
                ' cancels a wildcard match from the first pass. An exact match ends this loop
                ' early.
                Campos = "select a.Codigo, a.Sindicato, a.TpPessoa from CPA_OCORRENCIA a left join cpa_ocorrencia_Email b"
                Campos = Campos & " on a.Codigo=b.CodigoOcor"
                Campos = Campos & " and a.Sindicato=b.SindicatoOcor"
                Campos = Campos & " and a.TpPessoa=b.TpPessoaOcor"
                Campos = Campos & " Where b.CodigoOcor Is Null"
                Campos = Campos & " and a.Codigo in (" & sOcor & ")"

                rsPar = HSIS.BDConexao.Execute(Campos)
                While rsPar.EOF = False
                    'simples = ok(ok pois nesta hipotese as ocorrencias encontradas nao estao parametrizadas)
                    'completo = ok(ok)
                    If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("Codigo").Value And
                    rsPar.Fields("Sindicato").Value = oPessoa.CodSindicato And
                    rsPar.Fields("TpPessoa").Value = oPessoa.TpPes Then
                        Enviar = False
                        Exit While
                    End If
                    'sindicato e (geral)
                    If oRegParam.TipoAbragOcor = 0 Then
                        If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("Codigo").Value And
                    rsPar.Fields("Sindicato").Value = oPessoa.CodSindicato And
                    rsPar.Fields("TpPessoa").Value = "XX" Then
                            Enviar = False
                        End If
                    Else
                        'tipoPessoa e (geral)
                        If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("Codigo").Value And
                    rsPar.Fields("Sindicato").Value = "XXX" And
                    rsPar.Fields("TpPessoa").Value = oPessoa.TpPes Then
                            Enviar = False
                        End If
                    End If
                    '(geral)
                    If rsOcor.Fields("CodOcorrencia").Value = rsPar.Fields("Codigo").Value And
                    rsPar.Fields("Sindicato").Value = "XXX" And
                    rsPar.Fields("TpPessoa").Value = "XX" Then
                        Enviar = False
                    End If
                    rsPar.MoveNext()
                End While

VerificaEnvio:
                ' Both paths arrive here with rsPar open: the jump from the first loop skips its
                ' Close above, and the second query's recordset is closed here after its loop.
                rsPar.Close()
                ' Enviar is reset for each occurrence so that a match on one row does not carry
                ' over to the next.
                If Enviar = True Then
                    Enviar = False
                    Valor = Valor + rsOcor.Fields("ValorOcorrencia").Value
                End If
                rsOcor.MoveNext()
            End While
        End If
        rsOcor.Close()


        ' For example, occurrences worth 30 and 45 sum to 75; with a limit of 60 the notice is
        ' sent, while a total exactly equal to the limit sends nothing.
        If Valor > iMinutos Then
            ' This lookup allows at most one type-13 notice per person per day: if today's row
            ' already exists, nothing is deleted, inserted or queued.
            Campos = "SELECT emlCodPessoa FROM EML_AVISO "
            Campos = Campos & "WHERE emlCodPessoa = " & oPessoa.CodPessoa
            Campos = Campos & " AND emlCodAviso = 13"
            Campos = Campos & " AND emlDataEnvio = " & oLib.CR_fFormatData(Today, HSIS.BDClasse)

            rs = HSIS.BDConexao.Execute(Campos)

            If rs.EOF Then
                ' Older type-13 rows for the person are deleted before today's row is inserted,
                ' leaving only the latest send date.
                Campos = "Delete from EML_AVISO WHERE emlCodPessoa = " & oPessoa.CodPessoa
                Campos = Campos & " AND emlCodAviso = 13"
                HSIS.BDConexao.Execute(Campos)


                Campos = "INSERT INTO EML_AVISO (emlCodPessoa, emlCodAviso, emlDataEnvio) VALUES ( "
                Campos = Campos & oPessoa.CodPessoa & ",13," & oLib.CR_fFormatData(Today, HSIS.BDClasse) & ")"
                HSIS.BDConexao.Execute(Campos)

                Dim EmProt As String = ""
                Dim EnviarPara As String = ""
                Dim Msg As String = ""
                Dim EmailPrevisto As TP_Envio


                EmProt = "<Mensagem Automática>: Limite de Horas extrapolado"
                ' EnviaEmail 1 addresses the supervisor and 2 the employee. Any other value
                ' addresses both, joined by ";" with the employee first when the employee has an
                ' address.
                If oRegParam.EnviaEmail = 1 Then
                    'Busca apenas e-mail do Gestor
                    EnviarPara = fBuscaEmailSuperv(oPessoa.CodPessoa)
                    Msg = "<FONT face= ""Courier New""> Prezado(a) gestor(a).<br><br>"
                    Msg = Msg & "Comunicamos que o empregado " & "<font face=""Courier New""><b>" & oPessoa.Nome & "</b></font>"
                ElseIf oRegParam.EnviaEmail = 2 Then
                    'Busca apenas e-mail do Funcionário
                    EnviarPara = oPessoa.Email
                    Msg = "<FONT face= ""Courier New""> Prezado(a) " & "<font face=""Courier New""><b>" & oPessoa.Nome & "</b></font><br><br>"
                    Msg = Msg & "Comunicamos que você"
                Else
                    'Busca e-mail do funcionário e do Gestor
                    If oPessoa.Email <> "" Then
                        EnviarPara = oPessoa.Email & ";" & fBuscaEmailSuperv(oPessoa.CodPessoa)
                    Else
                        EnviarPara = fBuscaEmailSuperv(oPessoa.CodPessoa)
                    End If
                    Msg = "<FONT face= ""Courier New""> Prezado(a) gestor(a).<br><br>"
                    Msg = Msg & "Comunicamos que o empregado " & "<font face=""Courier New""><b>" & oPessoa.Nome & "</b></font>"
                End If

                Msg = Msg & " excedeu o limite estipulado de <font face=""Courier New""><b>" & CStr(iMinutos) & "</b></font> horas mensais."
                Msg = Msg & "<br><br><hr><br>Orientamos que até o encerramento da competência seja tratado o saldo excedido."

                Dim EnviaEmail As New HMailLlib.HMailLib(HSIS.BDConexao)
                ' Queuing is skipped when no address was found or when the joined value is only
                ' the separator.
                If EnviarPara.Trim <> "" Then
                    If EnviarPara.Trim <> ";" Then

                        ' Adds the message to the HMailLib send queue with notice code 13, using
                        ' the company, station and module from HSIS.
                        EnviaEmail.AdicionarNaFilaEnvio(HSIS.CodEmpresa, _
                        HSIS.NroEstacao, _
                        HSIS.NomeEmpresa, _
                        EnviarPara, _
                        EmProt, _
                        Msg, _
                        13, _
                        HSIS.NroModulo, _
                        True)

                    End If
                End If

            End If
            rs.Close()
        End If

        ' Valor is passed by reference, so zeroing it here also clears the caller's total.
        Valor = 0


    End Sub
    ''' <summary>
    ''' Returns the supervisor's e-mail for pcodpes through two lookups: the supervisor code in
    ''' PESSOA_FUNC, then that person's pesemail in pessoa_pess. An empty string comes back when
    ''' either row is missing.
    ''' </summary>
    Private Function fBuscaEmailSuperv(ByVal pcodpes As Long) As String

        Dim rsEmail As ADODB.Recordset
        Dim SQLEmail As String = ""

        Dim iCodPess As Long
        fBuscaEmailSuperv = ""
        SQLEmail = "SELECT pfuCodPessoaSuperv FROM PESSOA_FUNC where pfuCodPessoa=" & pcodpes
        rsEmail = HSIS.BDConexao.Execute(SQLEmail)
        If rsEmail.EOF = False Then
            iCodPess = rsEmail.Fields("pfuCodPessoaSuperv").Value
            rsEmail.Close()
        Else
            rsEmail.Close()
            Exit Function
        End If

        SQLEmail = "select pesemail from pessoa_pess where pescodpessoa=" & iCodPess
        rsEmail = HSIS.BDConexao.Execute(SQLEmail)
        If rsEmail.EOF = False Then
            fBuscaEmailSuperv = rsEmail.Fields("pesemail").Value
        Else
            fBuscaEmailSuperv = ""
        End If
        rsEmail.Close()

    End Function


End Class
