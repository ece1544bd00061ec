' Builds the SQL text for an occurrences report over time-clock records, and runs queries on a
' background worker. sMontaSQL first computes the period dates, then fills SqlCount, SqlNomeOcor
' and SqlCampos with SELECT heads that have no FROM clause. Sql holds the shared FROM/WHERE tail,
' built from the date range, the company scope, the occurrence list and, unless a single person is
' set, the branch, lotação, cargo, escala, cost-centre and horário lists. Two buttons clear or
' select every occurrence row, which decides whether any occurrence filter is added.
' sExecutaConsulta hands a SQL string to BackgroundWorker1 and pumps messages until the worker
' stops.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports CrFunctions
Imports System.Data.Sql
Imports System.Math
Imports System.ComponentModel

Partial Friend Class F77RelOcorrenciasRec
	Inherits VBLibrary.VB6Form
	
    '' Variáveis para preenchimento da Tabela do Relatório e Variáveis para o Usuário
	
	Private Sub sMontaSQL()

		Try
            ' Derives the period from the competência mask and the configured closing day into
            ' dtInicioApur and dtFinalApur. The date filter written further down reads the
            ' txDataInicial and txDataFinal text boxes, not these two dates.
            oPeriodo.Monta(CInt(mskCompet.ClipText), L_LIB.oRegParam.DiaFechamPonto)
            dtInicioApur = oPeriodo.DataInicio
            dtFinalApur = oPeriodo.DataTermino

            ' COUNT of mteCodPessoa counts every joined row with a person code, one per occurrence
            ' row, not distinct people.
            SqlCount = "Select count(mteCodPessoa) soma "
            ' DISTINCT yields each occurrence description once across the same joins and filters.
            SqlNomeOcor = "Select distinct CPA_OCORRENCIA_TMP.Descricao "
            SqlCampos = "Select MTENOMEEXTENSO, MTECODPESSOA, " & _
                " MTENROMATREXTERNO,"
            SqlCampos = SqlCampos & " CPA_IMAGEM_PONTO.DATAMARCADA, CPA_IMAGEM_PONTO.CODHORARIO, CPA_IMAGEM_PONTO.CICLO,"
            SqlCampos = SqlCampos & " CPA_IMAGEM_PONTO.T1ENTRADA, CPA_IMAGEM_PONTO.T1SAIDA, CPA_IMAGEM_PONTO.T2ENTRADA, CPA_IMAGEM_PONTO.T2SAIDA, CPA_IMAGEM_PONTO.TEENTRADA, CPA_IMAGEM_PONTO.TESAIDA,"
            SqlCampos = SqlCampos & " CPA_IMAGEM_PONTO.T4ENTRADA, CPA_IMAGEM_PONTO.T4SAIDA, CPA_IMAGEM_PONTO.T5ENTRADA, CPA_IMAGEM_PONTO.T5SAIDA, CPA_IMAGEM_PONTO.T6ENTRADA, CPA_IMAGEM_PONTO.T6SAIDA,"
            SqlCampos = SqlCampos & " FILNROFILIAL, FILNOMEFILIAL,"
            SqlCampos = SqlCampos & " CES_CARGO.CODCARGO, CES_CARGO.DENOMINACAO,"
            SqlCampos = SqlCampos & " MAPA_CUSTO.MAPCODCENTROCUSTO, CENTRO_CUSTO.CCUDENOMINACAO,"
            SqlCampos = SqlCampos & " LOTCODLOTACAO, LOTDENOMINACAO," & _
                " CPA_OCORRENCIA_PONTO.SINDICATO, CPA_OCORRENCIA_PONTO.TPPESSOA,"
            SqlCampos = SqlCampos & " CPA_OCORRENCIA_PONTO.CODOCORRENCIA, CPA_OCORRENCIA_TMP.Descricao, CPA_OCORRENCIA_PONTO.VALOROCORRENCIA,"
            ' The horário description is aliased NomeHorario so it does not clash with the
            ' occurrence Descricao column selected above.
            SqlCampos = SqlCampos & " RGL_HORARIO.Descricao NomeHorario, CodGrupo, "
            SqlCampos = SqlCampos & " empCodEmpresa, empNomeFantasia, pffValorSalario, CPA_IMAGEM_PONTO.cracha, TipoHorario "

            ' Every join after FROM closes one of the fourteen opening parentheses, so adding or
            ' removing a join means changing that count to match.
            Sql = " FROM((((((((((((((MATRICULA_EXTERNA INNER JOIN CPA_IMAGEM_PONTO ON MTECODPESSOA=CPA_IMAGEM_PONTO.CODPESSOA)"
            Sql = Sql & " INNER Join FILIAL ON MTECODEMPRESA=FILCODEMPRESA And MTENROFILIAL=FILNROFILIAL)"
            Sql = Sql & " INNER Join PESSOA_FIS_FUNC ON MTECODPESSOA=PESSOA_FIS_FUNC.PFFCODPESSOA)"
            Sql = Sql & " INNER Join CPA_PESSOA ON MTECODPESSOA=CPA_PESSOA.CODPESSOA)"
            Sql = Sql & " INNER Join PESSOA_FUNC ON MTECODPESSOA=PESSOA_FUNC.PFUCODPESSOA)"
            Sql = Sql & " INNER Join EMPRESA ON FILCODEMPRESA=EMPRESA.EMPCODEMPRESA)"
            Sql = Sql & " INNER Join EMPRESA_DESCRITOR ON EMPRESA.EMPCODEMPRESA=EMPRESA_DESCRITOR.DCRCODEMPRESA)"
            Sql = Sql & " INNER Join RGL_HORARIO ON CPA_IMAGEM_PONTO.CODHORARIO=RGL_HORARIO.CODHORARIO)"
            Sql = Sql & " INNER Join CES_CARGO ON PESSOA_FIS_FUNC.PFFCODCARGO=CES_CARGO.CODCARGO)"

            ' Occurrences attach to an image row by person, competência and índice, so one image
            ' row can appear once per occurrence it carries.
            Sql = Sql & " INNER Join CPA_OCORRENCIA_PONTO ON (CPA_IMAGEM_PONTO.CODPESSOA=CPA_OCORRENCIA_PONTO.CODPESSOA And CPA_IMAGEM_PONTO.COMPETENCIA=CPA_OCORRENCIA_PONTO.COMPETENCIA"
            Sql = Sql & " And CPA_IMAGEM_PONTO.INDICE=CPA_OCORRENCIA_PONTO.INDICE))"
            ' The occurrence definition is keyed by code, sindicato and person type, which is why
            ' the list rows carry sindicato and type columns beside the code.
            Sql = Sql & " INNER Join CPA_OCORRENCIA_TMP ON (CPA_OCORRENCIA_PONTO.CodOcorrencia=CPA_OCORRENCIA_TMP.Codigo And CPA_OCORRENCIA_PONTO.Sindicato=CPA_OCORRENCIA_TMP.Sindicato"
            Sql = Sql & " And CPA_OCORRENCIA_PONTO.TpPessoa=CPA_OCORRENCIA_TMP.TpPessoa))"
            Sql = Sql & " INNER Join LOTACAO ON PESSOA_FUNC.PFUCODLOTACAO=LOTCODLOTACAO)"
            ' Left joins keep lotações with no cost-centre mapping, and the IS NULL tests below
            ' stop the WHERE clause from dropping those rows again.
            Sql = Sql & " Left Join MAPA_CUSTO ON LOTCODEMPRESA=MAPA_CUSTO.MAPCODEMPRESA And LOTCODLOTACAO=MAPA_CUSTO.MAPCODLOTACAO)"
            Sql = Sql & " Left Join CENTRO_CUSTO ON MAPA_CUSTO.MAPCODCENTROCUSTO=CENTRO_CUSTO.CCUCODCENTROCUSTO)"
            ' The company descriptor chooses which company's cargo and horário tables are valid
            ' for the employee's company.
            Sql = Sql & " WHERE  EMPRESA_DESCRITOR.DCRCODEMPCARGO = CES_CARGO.CODEMPRESA AND EMPRESA_DESCRITOR.dcrCodEmpHorar = RGL_HORARIO.CODEMPRESA "
            Sql = Sql & " And (CENTRO_CUSTO.ccuCodEmpresa Is null Or CENTRO_CUSTO.ccuCodEmpresa=EMPRESA_DESCRITOR.dcrCodEmpCCusto) "
            Sql = Sql & " And (MAPA_CUSTO.mapCodEmpresa Is null Or MAPA_CUSTO.mapCodEmpresa=EMPRESA_DESCRITOR.dcrCodEmpCCusto)"
            ' Keeps only rows tagged with the current workstation number.
            Sql = Sql & " And NroEstacao=" & HSIS.NroEstacao

            ' Dates are formatted by CR_fFormatData for the database class in use, and the
            ' parenthesis opened here is closed after the final date.
            Sql = Sql & " and (CPA_IMAGEM_PONTO.DATAMARCADA >= " & _
                oLib.CR_fFormatData(txDataInicial.FormattedText, HSIS.BDClasse)
            Sql = Sql & " and CPA_IMAGEM_PONTO.DATAMARCADA <= " & _
                oLib.CR_fFormatData(txDataFinal.FormattedText, HSIS.BDClasse) & ")"


            ' When the first scope option is not chosen, the report is limited to the current
            ' company.
            If Not optAbrangencia(0).Value Then
                Sql = Sql & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & HSIS.CodEmpresa & "'"
            End If

            ' b records whether an inner "and (" group is open for the current code.
            ' iUltimaMarcada holds the last code written, so later rows of that code are skipped
            ' by the outer loop.
            b = False
            sAux = ""
            iUltimaMarcada = 0
            ' No occurrence filter is added when nothing or everything is selected. Each list row
            ' starts with a four-digit code, has the sindicato at columns 108 to 110 and the
            ' person type in its last two characters, and "XXX" or "XX" marks any value.
            If lstOcorrencias.SelCount > 0 And lstOcorrencias.ListCount <> lstOcorrencias.SelCount Then
                Dim i As Integer
                Dim j As Integer
                For i = 0 To lstOcorrencias.ListCount - 1
                    If lstOcorrencias.Selected(i) And iUltimaMarcada <> Val(Microsoft.VisualBasic.Left(lstOcorrencias.List(i), 4)) Then
                        iUltimaMarcada = Val(Microsoft.VisualBasic.Left(lstOcorrencias.List(i), 4))
                        ' If the first selected row of a code is the any-union, any-type row, the
                        ' code is taken whole, minus its unselected rows. Example: code 0042 with
                        ' row ABC/01 unselected gives "(CPA_OCORRENCIA_TMP.Codigo = 42 and (
                        ' (CPA_OCORRENCIA_TMP.Sindicato <> 'ABC' or CPA_OCORRENCIA_TMP.TpPessoa
                        ' <> '01')))".
                        If Trim(Mid(lstOcorrencias.List(i), 108, 3)) = "XXX" And Microsoft.VisualBasic.Right(lstOcorrencias.List(i), 2) = "XX" Then
                            ' Scans the current and all later rows, opening "(Codigo = n" on the
                            ' first one and collecting each unselected row of the same code as an
                            ' exclusion.
                            For j = i To lstOcorrencias.ListCount - 1
                                If j = i Then
                                    If sAux <> "" Then
                                        sAux = sAux & " OR (CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    Else
                                        sAux = "(CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    End If

                                Else
                                    If iUltimaMarcada = Val(Microsoft.VisualBasic.Left(lstOcorrencias.List(j), 4)) Then
                                        If lstOcorrencias.Selected(j) = False Then
                                            If Not b Then
                                                sAux = sAux & " and ("
                                                b = True
                                            Else
                                                sAux = sAux & " and "
                                            End If
                                            ' A row with both values gives a pair exclusion. A row
                                            ' with only one of them gives a single-column
                                            ' exclusion on the value that is present.
                                            If Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" And Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) <> "XX" Then
                                                sAux = sAux & " (CPA_OCORRENCIA_TMP.Sindicato <> '" & Trim(Mid(lstOcorrencias.List(j), 108, 3)) & "'"
                                                sAux = sAux & " or CPA_OCORRENCIA_TMP.TpPessoa <> '" & Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) & "')"
                                            ElseIf Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" Then
                                                sAux = sAux & " CPA_OCORRENCIA_TMP.Sindicato <> '" & Trim(Mid(lstOcorrencias.List(j), 108, 3)) & "'"
                                            Else
                                                sAux = sAux & " CPA_OCORRENCIA_TMP.TpPessoa <> '" & Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) & "'"
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                            ' Closes the code group, then closes the exclusion group only if one
                            ' was opened.
                            sAux = sAux & ")"
                            If b = True Then
                                sAux = sAux & ")"
                                b = False
                            End If
                        Else
                            ' The first selected row names a specific sindicato or type, so the
                            ' code is limited to the selected rows. Example with code 7 and
                            ' selected rows ABC/01 and DEF/XX, table prefix omitted: "(Codigo = 7
                            ' and ( (Sindicato = 'ABC' and TpPessoa = '01') or Sindicato =
                            ' 'DEF'))".
                            For j = i To lstOcorrencias.ListCount - 1
                                If j = i Then
                                    If sAux <> "" Then
                                        sAux = sAux & " OR (CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    Else
                                        sAux = "(CPA_OCORRENCIA_TMP.Codigo = " & iUltimaMarcada
                                    End If
                                    ' b is False on entry to each code because it is reset when
                                    ' the previous code's group closes, so this opens the
                                    ' inclusion group.
                                    If b = False Then
                                        sAux = sAux & " and ("
                                        b = True
                                    Else
                                        sAux = sAux & " and "
                                    End If
                                    If Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" And Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) <> "XX" Then
                                        sAux = sAux & " (CPA_OCORRENCIA_TMP.Sindicato = '" & Trim(Mid(lstOcorrencias.List(j), 108, 3)) & "'"
                                        sAux = sAux & " and CPA_OCORRENCIA_TMP.TpPessoa = '" & Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) & "')"
                                    ElseIf Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" Then
                                        sAux = sAux & " CPA_OCORRENCIA_TMP.Sindicato = '" & Trim(Mid(lstOcorrencias.List(j), 108, 3)) & "'"
                                    Else
                                        sAux = sAux & " CPA_OCORRENCIA_TMP.TpPessoa = '" & Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) & "'"
                                    End If
                                Else
                                    ' Later selected rows of the same code are ORed into the
                                    ' inclusion group; unselected ones are ignored.
                                    If iUltimaMarcada = Val(Microsoft.VisualBasic.Left(lstOcorrencias.List(j), 4)) Then
                                        If lstOcorrencias.Selected(j) Then
                                            If Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" And Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) <> "XX" Then
                                                sAux = sAux & " or (CPA_OCORRENCIA_TMP.Sindicato = '" & Trim(Mid(lstOcorrencias.List(j), 108, 3)) & "'"
                                                sAux = sAux & " and CPA_OCORRENCIA_TMP.TpPessoa = '" & Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) & "')"
                                            ElseIf Trim(Mid(lstOcorrencias.List(j), 108, 3)) <> "XXX" Then
                                                sAux = sAux & " or CPA_OCORRENCIA_TMP.Sindicato = '" & Trim(Mid(lstOcorrencias.List(j), 108, 3)) & "'"
                                            Else
                                                sAux = sAux & " or CPA_OCORRENCIA_TMP.TpPessoa = '" & Microsoft.VisualBasic.Right(lstOcorrencias.List(j), 2) & "'"
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                            sAux = sAux & ")"
                            If b = True Then
                                sAux = sAux & ")"
                                b = False
                            End If
                        End If
                    End If
                Next
            End If


            ' sAux keeps the CPA_OCORRENCIA_TMP form. The copy applied to Sql is renamed to
            ' CPA_OCORRENCIA_PONTO columns, and Sindicato and TpPessoa need no renaming because
            ' both tables use those names.
            If sAux <> "" Then
                sAux2 = sAux
                sAux2 = Replace(sAux2, "CPA_OCORRENCIA_TMP", "CPA_OCORRENCIA_PONTO")
                sAux2 = Replace(sAux2, "Codigo", "CodOcorrencia")
                Sql = Sql & " and (" & sAux2 & ")"
            End If

            ' A chosen person overrides every list filter below.
            If lCodPessoa > 0 Then
                Sql = Sql & " AND MATRICULA_EXTERNA.mteCodPessoa = " & lCodPessoa
            Else
                sOcor = ""
                ' Each list uses the same rule: it filters only when some but not all entries are
                ' selected. Branch numbers go through Val, so they are written unquoted.
                If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
                    Dim i As Integer
                    For i = 0 To lstFilial.ListCount - 1
                        If lstFilial.Selected(i) Then
                            sOcor = sOcor & Val(Microsoft.VisualBasic.Left(lstFilial.List(i), 4)) & ","
                        End If
                    Next
                    ' Removes the trailing comma. SelCount > 0 guarantees at least one item, so
                    ' the string is never empty here.
                    sOcor = Microsoft.VisualBasic.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                    Sql = Sql & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sOcor & ")"
                End If

                sOcor = ""
                If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
                    Dim i As Integer
                    For i = 0 To lstLotacao.ListCount - 1
                        If lstLotacao.Selected(i) Then
                            ' Lotação codes are the first 17 characters of the row, trimmed and
                            ' quoted.
                            sOcor = sOcor & "'" & Trim(Microsoft.VisualBasic.Left(lstLotacao.List(i), 17)) & "',"
                        End If
                    Next
                    sOcor = Microsoft.VisualBasic.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                    Sql = Sql & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sOcor & ")"
                End If

                sOcor = ""
                If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
                    Dim i As Integer
                    For i = 0 To LstCargo.ListCount - 1
                        If LstCargo.Selected(i) Then
                            ' Cargo codes are the first 8 characters, trimmed and quoted.
                            sOcor = sOcor & "'" & Trim(Microsoft.VisualBasic.Left(LstCargo.List(i), 8)) & "',"
                        End If
                    Next
                    sOcor = Microsoft.VisualBasic.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                    Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sOcor & ")"
                End If

                sOcor = ""
                If LstEscala.SelCount > 0 And LstEscala.ListCount <> LstEscala.SelCount Then
                    Dim i As Integer
                    For i = 0 To LstEscala.ListCount - 1
                        If LstEscala.Selected(i) Then
                            ' Escala codes are the first 10 characters, trimmed and quoted.
                            sOcor = sOcor & "'" & Trim(Microsoft.VisualBasic.Left(LstEscala.List(i), 10)) & "',"
                        End If
                    Next
                    sOcor = Microsoft.VisualBasic.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                    Sql = Sql & " AND CPA_PESSOA.CodEscala IN (" & sOcor & ")"
                End If

                sOcor = ""
                If LstCentroCusto.SelCount > 0 And LstCentroCusto.ListCount <> LstCentroCusto.SelCount Then
                    Dim i As Integer
                    For i = 0 To LstCentroCusto.ListCount - 1
                        If LstCentroCusto.Selected(i) Then
                            ' Cost-centre codes are the first 17 characters. Filtering on the
                            ' left-joined MAPA_CUSTO drops rows that have no mapping.
                            sOcor = sOcor & "'" & Trim(Microsoft.VisualBasic.Left(LstCentroCusto.List(i), 17)) & "',"
                        End If
                    Next
                    sOcor = Microsoft.VisualBasic.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                    Sql = Sql & " AND MAPA_CUSTO.mapCodCentroCusto IN (" & sOcor & ")"
                End If

                sOcor = ""
                If lstHorario.SelCount > 0 And lstHorario.ListCount <> lstHorario.SelCount Then
                    Dim i As Integer

                    For i = 0 To lstHorario.ListCount - 1
                        If lstHorario.Selected(i) Then
                            ' Horário codes are the first 8 characters and are compared with the
                            ' person's registered horário, not CPA_IMAGEM_PONTO.CODHORARIO.
                            sOcor = sOcor & "'" & Trim(Microsoft.VisualBasic.Left(lstHorario.List(i), 8)) & "',"
                        End If
                    Next
                    sOcor = Microsoft.VisualBasic.Left(sOcor, VB6Methods.Len6(sOcor) - 1)
                    Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodHorario  IN (" & sOcor & ")"
                End If
            End If


		Catch VbError As Exception
            ' On any error the message is shown and the sub returns, leaving Sql and the other
            ' strings as far as they had been built.
            MsgBox(VbError.Message, , "MontaSQL")
		End Try
	End Sub
	
    
	''' <summary>
	''' Deselects every occurrence row, which makes sMontaSQL add no occurrence filter. The list is
	''' hidden during the loop so it is not repainted for each row.
	''' </summary>
	Private Sub VB6CommandButton1_Click() Handles VB6CommandButton1.Click
        Dim i As Short
		lstOcorrencias.Visible = False
		For i = 0 To lstOcorrencias.ListCount - 1
			lstOcorrencias.Selected(i) = False
		Next 
		lstOcorrencias.Visible = True
	End Sub
	
	''' <summary>
	''' Selects every occurrence row, which also leaves sMontaSQL without an occurrence filter.
	''' </summary>
	Private Sub VB6CommandButton2_Click() Handles VB6CommandButton2.Click
        Dim i As Short
		lstOcorrencias.Visible = False
		For i = 0 To lstOcorrencias.ListCount - 1
			lstOcorrencias.Selected(i) = True
		Next 
		lstOcorrencias.Visible = True
	End Sub
		
	''' <summary>
	''' The SQL is passed to the worker as a one-element object array. The loop pumps messages and
	''' refreshes CrMsgAviso1 until the worker stops, so callers resume only after it finishes. A
	''' re-entrant call made through DoEvents while the worker is busy would make RunWorkerAsync
	''' throw.
	''' </summary>
	Private Sub sExecutaConsulta(ByVal pSql As String)
		Dim vParams(0) As Object
		vParams(0) = pSql
        BackgroundWorker1.RunWorkerAsync(vParams)
		Do While BackgroundWorker1.IsBusy
            VB6Methods.DoEvents6()
            CrMsgAviso1.Refresh()
		Loop 
	End Sub
	
End Class
