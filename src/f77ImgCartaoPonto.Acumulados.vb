Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    '*** Variáveis para acumulados ***

    ''' <summary>
    ''' Last grid row whose day was loaded. Choosing the same row again skips the reload.
    ''' </summary>
    Private q As Short

    '******************************************************************************
    'Rotina...: txS2_Change
    'Finalidade: Habilita botões para validação da marcação
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS2_Change() Handles txS2.Change
        ' Any edit of a punch time opens save, cancel and justification. txS3 to txS6 follow the
        ' same rule.
        If fLoading = False Then
            With Me
                .cmdCancelaMarcacao.Enabled = True
                .cmdSalvaMarcacao.Enabled = True
                .cmdJustifMarcacao.Enabled = True
                .txcodJustMarcacao.Enabled = True
            End With
        End If
    End Sub

    '******************************************************************************
    'Rotina...: txS2_GotFocus
    'Finalidade: seleciona o texto do txS2
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS2_GotFocus() Handles txS2.GotFocus
        ' Selecting the first 5 characters covers the whole masked time, so typing replaces it
        ' instead of inserting.
        txS2.SelStart = 0
        txS2.SelLength = 5
    End Sub

    '******************************************************************************
    'Rotina...: txS2_KeyUp
    'Finalidade: desabilita os botoes das setas
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS2_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txS2.KeyUp
        ' Only a value of exactly 4 characters turns the arrows off, and nothing in these handlers
        ' turns them back on.
        If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txS2)) = 4 Then
            cmdSetaS2E.Enabled = False
            cmdSetaS2D.Enabled = False
        End If
    End Sub

    '******************************************************************************
    'Rotina...: txS3_Change
    'Finalidade: Habilita botões para validação da marcação
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS3_Change() Handles txS3.Change
        If fLoading = False Then
            With Me
                .cmdCancelaMarcacao.Enabled = True
                .cmdSalvaMarcacao.Enabled = True
                .cmdJustifMarcacao.Enabled = True
                .txcodJustMarcacao.Enabled = True
            End With
        End If
    End Sub

    '******************************************************************************
    'Rotina...: txS3_GotFocus
    'Finalidade: seleciona o texto do txS3
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS3_GotFocus() Handles txS3.GotFocus
        txS3.SelStart = 0
        txS3.SelLength = 5
    End Sub

    '******************************************************************************
    'Rotina...: txS3_KeyUp
    'Finalidade: desabilita o botao da seta para esquerda
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS3_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txS3.KeyUp
        If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txS3)) = 4 Then
            cmdSetaS3E.Enabled = False
        End If
    End Sub

    '******************************************************************************
    'Rotina...: txS4_Change
    'Finalidade: Habilita botões para validação da marcação
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS4_Change() Handles txS4.Change
        If fLoading = False Then
            With Me
                .cmdCancelaMarcacao.Enabled = True
                .cmdSalvaMarcacao.Enabled = True
                .cmdJustifMarcacao.Enabled = True
                .txcodJustMarcacao.Enabled = True
            End With
        End If
    End Sub

    '******************************************************************************
    'Rotina...: txS4_GotFocus
    'Finalidade: seleciona o texto do txS4
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS4_GotFocus() Handles txS4.GotFocus
        txS4.SelStart = 0
        txS4.SelLength = 5
    End Sub

    '******************************************************************************
    'Rotina...: txS5_Change
    'Finalidade: Habilita botões para validação da marcação
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS5_Change() Handles txS5.Change
        If fLoading = False Then
            With Me
                .cmdCancelaMarcacao.Enabled = True
                .cmdSalvaMarcacao.Enabled = True
                .cmdJustifMarcacao.Enabled = True
                .txcodJustMarcacao.Enabled = True
            End With
        End If
    End Sub

    '******************************************************************************
    'Rotina...: txS5_GotFocus
    'Finalidade: seleciona o texto do txS5
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS5_GotFocus() Handles txS5.GotFocus
        txS5.SelStart = 0
        txS5.SelLength = 5
    End Sub

    '******************************************************************************
    'Rotina...: txS6_Change
    'Finalidade: Habilita botões para validação da marcação
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS6_Change() Handles txS6.Change
        If fLoading = False Then
            With Me
                .cmdCancelaMarcacao.Enabled = True
                .cmdSalvaMarcacao.Enabled = True
                .cmdJustifMarcacao.Enabled = True
                .txcodJustMarcacao.Enabled = True
            End With
        End If
    End Sub

    '******************************************************************************
    'Rotina...: txS6_GotFocus
    'Finalidade: seleciona o texto do txS6
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txS6_GotFocus() Handles txS6.GotFocus
        txS6.SelStart = 0
        txS6.SelLength = 5
    End Sub

    '******************************************************************************
    'Rotina...: txValorAbono_KeyPress
    'Finalidade: fazer a leitura das teclas digitadas, bloqueando o ENTER e
    'trocando o ponto pela vírgula
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txValorAbono_KeyPress(ByRef KeyAscii As Short) Handles txValorAbono.KeyPress
        'Não permitir ENTER
        If KeyAscii = Keys.Enter Then
            ' Zero discards the key, so Enter never reaches the box.
            KeyAscii = 0
        End If

        ' ASCII 46 is the period and 44 the comma, so a typed period becomes a decimal comma in
        ' the allowance value.
        If KeyAscii = 46 Then
            KeyAscii = 44
        End If

    End Sub

    '******************************************************************************
    'Rotina...: txValorAbono_Change
    'Finalidade: habilita os botões quando o usuário altera o valor
    'Parametros:
    'Retorno...:
    '******************************************************************************
    Private Sub txValorAbono_Change() Handles txValorAbono.Change
        ' Allowance edits open the occurrence buttons, not the punch ones, plus the justification
        ' code box.
        If fLoading = False Then
            With Me
                .cmdCancelaOcor.Enabled = True
                .cmdSalvaOcor.Enabled = True
                .txcodJustMarcacao.Enabled = True
            End With
        End If
    End Sub 'fim - txValorAbono_Change

    '******************************************************************************
    'Rotina...: sSomaAcumuladosSemana
    'Finalidade: Somar Horas trabalhadas para acumulados semanais e 
    '   situação anterior
    'Parametros: pIndice- indice da imagem  ponto
    '            pCiclo - Ciclo do dia
    '            pDiaSemana - dia da semana
    'Retorno...:
    '******************************************************************************
    Public Sub sSomaAcumuladosSemana(ByVal pIndice As Short, ByVal pCiclo As Short, ByVal pDiaSemana As Short)

        ' Sets AcmH1 to AcmH4 on oProcessor to the week totals of codes 8, 9, 10 and 11, and Ax3
        ' and Ax4 to the code 10 and 11 totals.
        Dim ComandoSql As String = ""
        Dim rs As ADODB.Recordset
        Dim RsOcor As ADODB.Recordset
        Dim a As String = ""
        Dim Indice1 As Short
        Dim Indice2 As Short
        Dim IndiceAnterior As Short
        ' A5, A6, A3 and A4 hold the previous-period totals of codes 8, 9, 10 and 11, in that
        ' order. They are Short, so a sum above 32767 raises an overflow.
        Dim A3 As Short
        Dim A4 As Short

        Dim A5 As Short
        Dim A6 As Short

        'faz um select case com o parâmetro pDiaSemana para montar 
        'o primeiro indice e ultimo indice da semana
        Select Case pDiaSemana
            ' The week runs from the day with pDiaSemana 2 to the day with pDiaSemana 1, always 7
            ' indices wide. Example: pIndice 10 with pDiaSemana 4 gives indices 8 to 14. A value
            ' outside 1 to 7 leaves both bounds at 0.
            Case 1

                'obtem indice do primeiro dia da semana
                Indice1 = pIndice - 6
                'obtem indice do ultimo dia da semana
                Indice2 = pIndice

            Case 2
                'obtem indice do primeiro dia da semana
                Indice1 = pIndice
                'obtem indice do ultimo dia da semana
                Indice2 = pIndice + 6

            Case 3
                Indice1 = pIndice - 1
                Indice2 = pIndice + 5

            Case 4
                Indice1 = pIndice - 2
                Indice2 = pIndice + 4

            Case 5
                Indice1 = pIndice - 3
                Indice2 = pIndice + 3

            Case 6
                Indice1 = pIndice - 4
                Indice2 = pIndice + 2

            Case 7
                Indice1 = pIndice - 5
                Indice2 = pIndice + 1

        End Select


        '*** zera os acumulados ***
        A5 = 0
        A6 = 0
        A3 = 0
        A4 = 0
        Ax3 = 0
        Ax4 = 0


        '*** Testa o  Indice Inicial ***
        '* Se a semana começar antes do primeiro indice, busca
        '* os saldos na competencia anterior
        If Indice1 <= 0 Then

            '* Montará a competencia anterior.
            a = VBLibrary.VB6Methods.Format6(VBLibrary.VB6VariantMethods.DateAdd6("m", -1, VBLibrary.VB6Methods.Format6("01/" & Strings.Right(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txCompetencia)), 2) & "/" & Strings.Left(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txCompetencia)), 4))), "YYYYMM")

            '* Montará Indice mínimo para a Situacao Anterior 
            If VBLibrary.VB6Methods.Abs6(Indice1) = 0 Then
                ' IndiceAnterior becomes Abs(Indice1) + 1, the number of week days lying before
                ' index 1, which are taken from the previous period. Example: pIndice 2 with
                ' pDiaSemana 5 gives Indice1 -1, so the last 2 days of the previous period are
                ' used.
                IndiceAnterior = 1
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 1 Then
                IndiceAnterior = 2
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 2 Then
                IndiceAnterior = 3
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 3 Then
                IndiceAnterior = 4
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 4 Then
                IndiceAnterior = 5
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 5 Then
                IndiceAnterior = 6
            End If

            ' From here on the current-period query starts at index 0. The previous period above
            ' is day 01 of the YYYYMM month minus one month, so month 01 rolls back to month 12 of
            ' the year before.
            Indice1 = 0

            '*** Select no SQL somar acumulados da competencia anterior ***
            If CR77LibLogin.HSIS.BDClasse = 1 Then
                '>> Para Sql ORACLE
                ComandoSql = "Select indice from (Select indice from CPA_IMAGEM_PONTO where CodPessoa = " & oPessoa.CodPessoa
                'obtem a competencia anterior
                ComandoSql = ComandoSql & " And Competencia = " & a
                ComandoSql = ComandoSql & " order by indice desc)"
                ' Oracle has no TOP. The ROWNUM filter over the ordered subquery returns the same
                ' N highest indices as the SQL Server branch.
                ComandoSql = ComandoSql & " where ROWNUM <= " & IndiceAnterior
            Else
                '>> Para SqlServer
                ComandoSql = "Select top " & IndiceAnterior & " indice from CPA_IMAGEM_PONTO where CodPessoa = " & oPessoa.CodPessoa
                'obtem a competencia anterior
                ComandoSql = ComandoSql & " And Competencia = " & a
                ComandoSql = ComandoSql & " order by indice desc"
            End If

            RsOcor = CR77LibLogin.HSIS.BDConexao.Execute(ComandoSql, , 0)

            If Not RsOcor.EOF Then
                'do-while pegando os indices 
                While Not RsOcor.EOF

                    ' Rows arrive highest first, so the value left after the loop is the lowest of
                    ' the N, the first week day in the previous period. If that period has fewer
                    ' rows, it is the lowest one there. If it has none, no previous totals are
                    ' added.
                    IndiceAnterior = RsOcor.Fields("Indice").Value

                    RsOcor.MoveNext()
                End While

                ComandoSql = "Select * from CPA_OCORRENCIA_PONTO"
                ComandoSql = ComandoSql & " Where CodPessoa = " & oPessoa.CodPessoa
                ComandoSql = ComandoSql & " And Competencia = " & a
                'utiliza o ultimo indice para obter os saldos, numa situação anterior
                ComandoSql = ComandoSql & " And Indice>=" & IndiceAnterior
                ' Only codes 8 to 11 are read; these are the codes that feed the week
                ' accumulators.
                ComandoSql = ComandoSql & " And CodOcorrencia >=8 And CodOcorrencia <=11"
                ComandoSql = ComandoSql & " order by indice desc"

                RsOcor = CR77LibLogin.HSIS.BDConexao.Execute(ComandoSql, , 0)
                If Not RsOcor.EOF Then
                    'do-while pegando os saldos 
                    While Not RsOcor.EOF

                        If Val(RsOcor.Fields("CodOcorrencia").Value) = 8 Then
                            A5 = A5 + RsOcor.Fields("ValorOcorrencia").Value
                        End If
                        If Val(RsOcor.Fields("CodOcorrencia").Value) = 9 Then
                            A6 = A6 + RsOcor.Fields("ValorOcorrencia").Value
                        End If
                        If Val(RsOcor.Fields("CodOcorrencia").Value) = 10 Then
                            A3 = A3 + RsOcor.Fields("ValorOcorrencia").Value
                        End If
                        If Val(RsOcor.Fields("CodOcorrencia").Value) = 11 Then
                            A4 = A4 + RsOcor.Fields("ValorOcorrencia").Value
                        End If

                        ' Ax3 and Ax4 keep the previous-period totals even when the current period
                        ' has no code 10 or 11 rows.
                        Ax3 = A3
                        Ax4 = A4

                        RsOcor.MoveNext()

                    End While
                End If  'ocorrencias competencia anterior

            End If  'situação anterior

        End If  'idx<=0

        '*** Busca as ocorrências ***

        ComandoSql = "Select SUM(ValorOcorrencia) Soma, CodOcorrencia " &
                " from CPA_OCORRENCIA_PONTO "

        'assegura que vai pegar a mesma pessoa
        ComandoSql = ComandoSql & " Where CodPessoa = " & oPessoa.CodPessoa
        'obtem a competencia
        ComandoSql = ComandoSql & " And Competencia=" & CLng(Val(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)))
        'utiliza o primeiro indice do intervalo da semana
        ComandoSql = ComandoSql & " And indice >=" & Indice1
        'utiliza o ultimo indice do intervalo da semana
        ComandoSql = ComandoSql & " And indice <=" & Indice2
        ComandoSql = ComandoSql & " And CodOcorrencia >=8 And CodOcorrencia <=11"
        ComandoSql = ComandoSql & " group by CodOcorrencia"

        rs = CR77LibLogin.HSIS.BDConexao.Execute(ComandoSql, , 0)

        ' With no rows in the current period the accumulators get the previous-period totals
        ' alone, which are 0 when the week starts inside this period.
        If rs.EOF Then
            oProcessor.AcmH1 = A5
            oProcessor.AcmH2 = A6
            oProcessor.AcmH3 = A3
            oProcessor.AcmH4 = A4
        Else
            oProcessor.AcmH1 = A5
            oProcessor.AcmH2 = A6
            oProcessor.AcmH3 = A3
            oProcessor.AcmH4 = A4
            'do-while pegando os saldos e guardando em variaveis
            While Not rs.EOF
                ' Each code adds its current-period sum to the previous-period part. Example: code
                ' 10 summing 120 here with 30 carried over sets AcmH3 and Ax3 to 150.
                If rs.Fields("CodOcorrencia").Value = 8 Then
                    oProcessor.AcmH1 = rs.Fields("soma").Value + A5
                ElseIf rs.Fields("CodOcorrencia").Value = 9 Then
                    oProcessor.AcmH2 = rs.Fields("soma").Value + A6
                ElseIf rs.Fields("CodOcorrencia").Value = 10 Then
                    oProcessor.AcmH3 = rs.Fields("soma").Value + A3
                    Ax3 = rs.Fields("soma").Value + A3
                ElseIf rs.Fields("CodOcorrencia").Value = 11 Then
                    oProcessor.AcmH4 = rs.Fields("soma").Value + A4
                    Ax4 = rs.Fields("soma").Value + A4
                End If
                rs.MoveNext()

            End While 'Ocorrências competencia-atual

        End If  'Nenhum saldo cadastrado na competencia


    End Sub


    ''' <summary>
    ''' Uses the same week window and previous-period rule as sSomaAcumuladosSemana, but only codes
    ''' 10 and 11 are totalled, into Ax3 and Ax4. oProcessor is not touched.
    ''' </summary>
    Public Sub sSomaAcumuladosSemanaInt(ByVal pIndice As Short, ByVal pCiclo As Short, ByVal pDiaSemana As Short)

        Dim ComandoSql As String = ""
        Dim rs As ADODB.Recordset
        Dim RsOcor As ADODB.Recordset
        Dim a As String = ""
        Dim Indice1 As Short
        Dim Indice2 As Short
        Dim IndiceAnterior As Short

        ' Here A5 and A6 hold codes 10 and 11, not 8 and 9 as in sSomaAcumuladosSemana.
        Dim A5 As Short
        Dim A6 As Short

        'faz um select case com o parâmetro pDiaSemana para montar 
        'o primeiro indice e ultimo indice da semana
        Select Case pDiaSemana

            Case 1

                'obtem indice do primeiro dia da semana
                Indice1 = pIndice - 6
                'obtem indice do ultimo dia da semana
                Indice2 = pIndice

            Case 2
                'obtem indice do primeiro dia da semana
                Indice1 = pIndice
                'obtem indice do ultimo dia da semana
                Indice2 = pIndice + 6


            Case 3
                Indice1 = pIndice - 1
                Indice2 = pIndice + 5

            Case 4
                Indice1 = pIndice - 2
                Indice2 = pIndice + 4

            Case 5
                Indice1 = pIndice - 3
                Indice2 = pIndice + 3

            Case 6
                Indice1 = pIndice - 4
                Indice2 = pIndice + 2

            Case 7
                Indice1 = pIndice - 5
                Indice2 = pIndice + 1

        End Select

        '*** zera os acumulados ***
        A5 = 0
        A6 = 0
        Ax3 = 0
        Ax4 = 0

        '*** Testa o  Indice Inicial ***
        '* Se a semana começar antes do primeiro indice, busca
        '* os saldos na competencia anterior
        If Indice1 <= 0 Then

            '* Montará a competencia anterior.
            a = VBLibrary.VB6Methods.Format6(VBLibrary.VB6VariantMethods.DateAdd6("m", -1, VBLibrary.VB6Methods.Format6("01/" & Strings.Right(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txCompetencia)), 2) & "/" & Strings.Left(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txCompetencia)), 4))), "YYYYMM")

            '* Montará Indice mínimo para a Situacao Anterior 
            If VBLibrary.VB6Methods.Abs6(Indice1) = 0 Then
                IndiceAnterior = 1
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 1 Then
                IndiceAnterior = 2
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 2 Then
                IndiceAnterior = 3
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 3 Then
                IndiceAnterior = 4
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 4 Then
                IndiceAnterior = 5
            End If
            If VBLibrary.VB6Methods.Abs6(Indice1) = 5 Then
                IndiceAnterior = 6
            End If

            Indice1 = 0

            '*** Select no SQL somar acumulados da competencia anterior ***
            If CR77LibLogin.HSIS.BDClasse = 1 Then
                '>> Para Sql ORACLE
                ComandoSql = "Select indice from (Select indice from CPA_IMAGEM_PONTO where CodPessoa = " & oPessoa.CodPessoa
                'obtem a competencia anterior
                ComandoSql = ComandoSql & " And Competencia = " & a
                ComandoSql = ComandoSql & " order by indice desc)"
                ComandoSql = ComandoSql & " where ROWNUM <= " & IndiceAnterior
            Else
                '>> Para SqlServer
                ComandoSql = "Select top " & IndiceAnterior & " indice from CPA_IMAGEM_PONTO where CodPessoa = " & oPessoa.CodPessoa
                'obtem a competencia anterior
                ComandoSql = ComandoSql & " And Competencia = " & a
                ComandoSql = ComandoSql & " order by indice desc"
            End If

            RsOcor = CR77LibLogin.HSIS.BDConexao.Execute(ComandoSql, , 0)

            If Not RsOcor.EOF Then
                'do-while pegando os indices 
                While Not RsOcor.EOF

                    IndiceAnterior = RsOcor.Fields("Indice").Value

                    RsOcor.MoveNext()
                End While

                ComandoSql = "Select * from CPA_OCORRENCIA_PONTO"
                ComandoSql = ComandoSql & " Where CodPessoa = " & oPessoa.CodPessoa
                ComandoSql = ComandoSql & " And Competencia = " & a
                'utiliza o ultimo indice para obter os saldos, numa situação anterior
                ComandoSql = ComandoSql & " And Indice>=" & IndiceAnterior
                ComandoSql = ComandoSql & " And CodOcorrencia >=8 And CodOcorrencia <=11"
                ComandoSql = ComandoSql & " order by indice desc"

                RsOcor = CR77LibLogin.HSIS.BDConexao.Execute(ComandoSql, , 0)
                If Not RsOcor.EOF Then

                    'do-while pegando os saldos 
                    While Not RsOcor.EOF

                        ' Codes 8 and 9 come back from the query but are not added.
                        If Val(RsOcor.Fields("CodOcorrencia").Value) = 10 Then
                            A5 = A5 + RsOcor.Fields("ValorOcorrencia").Value
                        End If
                        If Val(RsOcor.Fields("CodOcorrencia").Value) = 11 Then
                            A6 = A6 + RsOcor.Fields("ValorOcorrencia").Value
                        End If

                        Ax3 = A5
                        Ax4 = A6

                        RsOcor.MoveNext()

                    End While
                End If  'ocorrencias competencia anterior

            End If  'situação anterior

        End If  'idx<=0

        '*** Busca as ocorrências ***
        ComandoSql = "Select SUM(ValorOcorrencia) Soma, CodOcorrencia " &
                " from CPA_OCORRENCIA_PONTO "

        'assegura que vai pegar a mesma pessoa
        ComandoSql = ComandoSql & " Where CodPessoa = " & oPessoa.CodPessoa
        'assegura que vai pegar a mesma competencia
        ComandoSql = ComandoSql & " And Competencia=" & CLng(Val(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)))
        'utiliza o primeiro indice do intervalo da semana
        ComandoSql = ComandoSql & " And indice >=" & Indice1
        'utiliza o ultimo indice do intervalo da semana
        ComandoSql = ComandoSql & " And indice <=" & Indice2
        ComandoSql = ComandoSql & " And CodOcorrencia >=8 And CodOcorrencia <=11"
        ComandoSql = ComandoSql & " group by CodOcorrencia"

        rs = CR77LibLogin.HSIS.BDConexao.Execute(ComandoSql, , 0)

        ' Leaving here keeps Ax3 and Ax4 at the previous-period totals only.
        If rs.EOF = True Then
            Exit Sub
        Else
            'do-while pegando os saldos e guardando em variaveis
            While Not rs.EOF
                If rs.Fields("CodOcorrencia").Value = 10 Then
                    Ax3 = rs.Fields("soma").Value + A5
                ElseIf rs.Fields("CodOcorrencia").Value = 11 Then
                    Ax4 = rs.Fields("soma").Value + A6
                End If
                rs.MoveNext()

            End While 'Ocorrências competencia-atual

        End If  'Nenhum saldo cadastrado na competencia

    End Sub

    '******************************************************************************
    'Rotina...: sListaAbaHorario
    'Finalidade: Controla e preenche todas as abas existentes no form, de acordo 
    '   com a linha que o usuário selecionar. 
    'Parametros: Nenhum
    'Retorno...: Nenhum
    '******************************************************************************
    Public Sub sListaAbaHorario()
1000:
        'VARIÁVEIS PARA INTERVALO DO HORÁRIO
2000:   Dim i As Short 'tipo do horário padrão ou escala móvel
3000:
4000:
        ' Errors jump to TrataErro, which reports Erl, the numeric label of the failing line; the
        ' labels exist for that message. Empty grid text does nothing. q is set before the day
        ' loads, so after an error the same row is not reloaded until another row is chosen. For
        ' TipoCiclo 0, any nonzero calendar value for the group clears Util (Nothing is 0 for a
        ' Short), and a value of 3 also marks the day compensated. A False from
        ' fVerificaDiaUtilEscala then clears both boxes. Otherwise the jornada's Folga decides: 2
        ' marks compensated, 1 leaves both clear, and any other value marks Util and locks
        ' compensated. After that, a group or branch calendar entry clears Util. Focus returns to
        ' the grid and DoEvents runs before the selection of columns 0 to 16 is set, so the
        ' full-row selection holds.
        On Error GoTo TrataErro

        'verifica se a tela está aberta ou a linha está vazia
6000:   If VBLibrary.VB6Methods.Len6(grGrid.Text) > 0 Then

7000:       Indice = grGrid.Row
8000:       If q <> Indice Then
9000:           q = Indice

                'busca os dados do cartao ponto
10000:          oDia = oCPonto.BuscaJornada(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), IUP, grGrid.RowSel)

                'variável de controle de dia da semana
                Dim DiaSem As Short

12000:          DiaSem = VBLibrary.VB6Support.Weekday6(CDate(oDia.Data), 1)

                'Busco a jornada do Horário
13000:          oH = fBuscaJornada(oDia.CodHorario) 'busca horário e preenche as variáveis

15000:          Me.lblDiaEscalado.Text = ""

16000:          If oH.TipoCiclo = 0 Then 'se for horario padrao
                    'verifica se há cadastro do calendário para o grupo 
                    'de horário
17000:              i = oCadHor.DiaCalendario(CR77Lib.P_EmpHorar, oH.CodGrupo, VBLibrary.VB6Methods.Format6(oDia.Data, "dd/mm/yyyy"))

18000:              If i <> Nothing Then

                        'desmarca o Util no cartão ponto
19000:                  chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

                        'Guarda que o dia é compensado no cartão ponto
20000:                  If i = 3 Then
21000:                      chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
22000:                  Else
23000:                      chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
24000:                  End If

25000:              Else

                        'MARCA O ÚTIL NO CARTÃO PONTO
26000:                  chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
27000:                  chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

28000:              End If

30000:              'LISTA A CORRECAO DA ESCALA CASO EXISTA
31000:              If fVerificaDiaUtilEscala() = False Then

                        'desmarca o Util no cartão ponto
32000:                  chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
33000:                  chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

34000:              End If

36000:          Else
                    'variável de dados da Jornada
37000:              oJ = oCadHor.GetJornadaDia(CR77Lib.P_EmpHorar, oDia.CodHorario, oDia.Ciclo, DiaSem)

                    'zera as checkbox
38000:              chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
39000:              chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

                    'Habilita a checkbox para marcar o dia como Folga Compensada
40000:              chkCompensado.Enabled = True

                    '*** Controla DSR ***
                    '* Se o dia for compensado ou folga
                    '* marca conforme o cadastro da jornada.
41000:              If oJ.Folga = 2 Then
42000:                  chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
43000:              ElseIf oJ.Folga = 1 Then
44000:                  chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
45000:              Else
                        'MARCA O ÚTIL NO CARTÃO PONTO
46000:                  chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                        'desabilita a chk folga compensada
47000:                  chkCompensado.Enabled = False
48000:              End If

                    'verifica se há cadastro do calendário para o grupo 
                    'de horário
50000:              i = oCadHor.DiaCalendario(CR77Lib.P_EmpHorar, oH.CodGrupo, VBLibrary.VB6Methods.Format6(oDia.Data, "dd/mm/yyyy"))

51000:              If i <> Nothing Then

                        'desmarca o Util no cartão ponto
52000:                  chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

53000:              Else

54000:                  i = oCadHor.DiaCalendarioFilial(CR77LibLogin.HSIS.CodEmpresa, oPessoa.NroFilial, VBLibrary.VB6Methods.Format6(oDia.Data, "dd/mm/yyyy"))

55000:                  If i <> Nothing Then

                            'desmarca o Util no cartão ponto
56000:                      chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

57000:                  End If

58000:              End If

59000:          End If 'fim-horário padrao ou escala

62000:          'CARREGA AS VARIÁVEIS PARA A JORNADA DE HORÁRIO
63000:          sMostraGuiaHorario(oDia)

                'passa o foco para o grid
64000:          grGrid.SetFocus()
65000:          VBLibrary.VB6Methods.DoEvents6()

                'faz a linha do grid ficar selecionada toda, depois do focus
66000:          grGrid.Row = Indice
67000:          grGrid.Col = 0
68000:          grGrid.RowSel = Indice
69000:          grGrid.ColSel = 16
70000:      End If 'q <> Indice
71000:  End If 'Len(grGrid.Text) > 0
' Single exit point; the error path resumes here after reporting.
Sai:
74000:  Exit Sub
75000:
TrataErro:
76000:  Call CR77Lib.CR_s77ExibeMsg(Err, "sListaAbaHorario: " & Erl)
77000:  Resume Sai
78000:  Resume

    End Sub


End Class
