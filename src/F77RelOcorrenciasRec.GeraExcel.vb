' Exports the occurrence report to an Excel workbook through late-bound Excel automation.
' sGeraExcel builds the query, asks for a target file, and writes fixed headings plus one heading
' per occurrence description into the shared array vlArrayExpXLS. It then loads lookup lists and
' walks the detail records, handing each one to AdicionaLinhaXLS with its row and column. The
' array is pushed to the sheet in one assignment, FormataDocXLS formats it, and the workbook is
' saved and Excel closed. The form fields Sql, dset, lCodPessoa and sData carry state between
' these steps, and Sql is extended in place, so the call order matters.
Imports CR77Nucleo
Imports CR77Utils

Partial Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form


    Private Sub sGeraExcel()

        Dim vlArquivo As String = ""
        Dim vlPlanilha As Object = Nothing

        Try

            ' Builds the shared Sql clause that the three later queries prefix with SqlNomeOcor,
            ' SqlCount and SqlCampos.
            sMontaSQL()

            With CR77LibConfig.oCmdDialog
                .DialogTitle = "Salvar arquivo de exportação como"
                .InitDir = CR77LibLogin.HSIS.DiretorioTemp
                .CancelError = True
                .Filter = "(*.xlsx) | *.xlsx"
                ' The time in the default name has no zero padding, so 9:05 yields the suffix 95.
                .FileName = "EXP_" & CR77LibLogin.HSIS.CodEmpresa & "_" & mskCompet.ClipText & "_" & Date.Now.Hour & Date.Now.Minute & ".xlsx"
                .Action = 2
                vlArquivo = .FileName
            End With

            CrMsgAviso1.Exibe("Aguarde! Buscando informações...")
            VBLibrary.VB6Methods.DoEvents6()

            Dim vlPastas As Object = New Object
            Dim vlPasta As Object = New Object

            ' Workbook and sheet are held as Object, so their members are resolved at run time
            ' against the Excel instance.
            vlPlanilha = VBLibrary.VB6Methods.CreateObject6("Excel.Application", "")
            vlPastas = vlPlanilha.Workbooks.Add()
            vlPasta = vlPastas.Worksheets(1)
            vlPasta.Name = "Plan1"

            ' Row 0 of the array becomes the header row, and columns 0 to 46 are fixed, so
            ' occurrence columns begin at index 47.
            vlArrayExpXLS(0, 0) = "Cod. Empresa" : vlArrayExpXLS(0, 1) = "Nome Empresa" : vlArrayExpXLS(0, 2) = "Filial"
            vlArrayExpXLS(0, 3) = "Nome Filial" : vlArrayExpXLS(0, 4) = "Lotação" : vlArrayExpXLS(0, 5) = "Nome Lotação"
            vlArrayExpXLS(0, 6) = "Matrícula" : vlArrayExpXLS(0, 7) = "Colaborador" : vlArrayExpXLS(0, 8) = "Cargo"
            vlArrayExpXLS(0, 9) = "Descrição do Cargo" : vlArrayExpXLS(0, 10) = "Salário" : vlArrayExpXLS(0, 11) = "Data"
            vlArrayExpXLS(0, 12) = "Semana" : vlArrayExpXLS(0, 13) = "Tipo de Dia" : vlArrayExpXLS(0, 14) = "Dia"
            vlArrayExpXLS(0, 15) = "Mês" : vlArrayExpXLS(0, 16) = "Ano" : vlArrayExpXLS(0, 17) = "Entrada Prev"
            vlArrayExpXLS(0, 18) = "Saída Prev" : vlArrayExpXLS(0, 19) = "Entrada Prev" : vlArrayExpXLS(0, 20) = "Saída Prev"
            vlArrayExpXLS(0, 21) = "Carga Horária Prev" : vlArrayExpXLS(0, 22) = "Sindicato" : vlArrayExpXLS(0, 23) = "Tipo Pessoa"
            vlArrayExpXLS(0, 24) = "Centro Custo" : vlArrayExpXLS(0, 25) = "Denominação" : vlArrayExpXLS(0, 26) = "Cod. Horário"
            vlArrayExpXLS(0, 27) = "Desc. Horário" : vlArrayExpXLS(0, 28) = "Ciclo" : vlArrayExpXLS(0, 29) = "Escala - Cod Horário"
            vlArrayExpXLS(0, 30) = "Escala - Desc. Horário" : vlArrayExpXLS(0, 31) = "E1" : vlArrayExpXLS(0, 32) = "S1"
            vlArrayExpXLS(0, 33) = "E2" : vlArrayExpXLS(0, 34) = "S2" : vlArrayExpXLS(0, 35) = "E3" : vlArrayExpXLS(0, 36) = "S3"
            vlArrayExpXLS(0, 37) = "E4" : vlArrayExpXLS(0, 38) = "S4" : vlArrayExpXLS(0, 39) = "E5" : vlArrayExpXLS(0, 40) = "S5"
            vlArrayExpXLS(0, 41) = "E6" : vlArrayExpXLS(0, 42) = "S6" : vlArrayExpXLS(0, 43) = "Carga Horária Realizada"
            vlArrayExpXLS(0, 44) = "Ocor. Origem" : vlArrayExpXLS(0, 45) = "Ocor. Destino" : vlArrayExpXLS(0, 46) = "Valor Abonamento"

            sExecutaConsulta(SqlNomeOcor & Sql)

            VBLibrary.VB6Methods.DoEvents6()

            ' With no occurrence descriptions there is nothing to head the dynamic columns, so
            ' Excel is closed and the routine stops; passing this check also ensures the loop
            ' below assigns vlColuna.
            If dset.EOF Then
                CrMsgAviso1.Fecha()
                vlPlanilha.Quit()
                MsgBox("Nenhum colaborador selecionado com os filtros informados!", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If

            With CR77Lib.oProgresso
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Exportação"
                .CR_iTituloProcesso = "Exportando Registros, aguarde.."
            End With

            Dim vlColunas As New List(Of String)
            Dim iCol As Short = 46
            ' These hold the two letters of an Excel column name; starting at A and U and
            ' incrementing first gives AV, the 48th column, which matches array index 47.
            Dim vlColA As Short = 65, vlColT As Short = 85
            Dim vlColuna As String
            lColFim = 0

            While Not dset.EOF
                vlColT += 1
                vlColuna = VBLibrary.VB6VariantMethods.Chr6(vlColA) & VBLibrary.VB6VariantMethods.Chr6(vlColT) & 1
                ' Past Z (code 91) the first letter advances and the second wraps to A, so the
                ' sixth description moves from AZ to BA; after the loop vlColuna holds the last
                ' occurrence header cell, e.g. AZ1 for five descriptions.
                If vlColT = 91 Then
                    vlColA += 1
                    vlColT = 65
                    vlColuna = VBLibrary.VB6VariantMethods.Chr6(vlColA) & VBLibrary.VB6VariantMethods.Chr6(vlColT) & 1
                End If
                lColFim += 1
                iCol += 1

                vlArrayExpXLS(0, iCol) = dset("Descricao").Value
                ' vlColunas keeps the same order as the headers, so its index plus 47 later gives
                ' each record's column.
                vlColunas.Add(dset("Descricao").Value)
                dset.MoveNext()
            End While
            VBLibrary.VB6Methods.DoEvents6()

            ' Lookup lists are loaded once before the detail pass, and DoEvents between the steps
            ' lets the window repaint during the load.
            ListaJornadaDia = oCadHor.GetListaJornadas(CR77Lib.P_EmpHorar)
            VBLibrary.VB6Methods.DoEvents6()

            ListaEscala = fListaEscalas()
            VBLibrary.VB6Methods.DoEvents6()

            ListaHoras = fListaHorasTrab()
            VBLibrary.VB6Methods.DoEvents6()

            ListaAbonamento = fListaAbon()
            VBLibrary.VB6Methods.DoEvents6()

            ListaFeriado = fListaFeriado()
            VBLibrary.VB6Methods.DoEvents6()

            'conta qts op fazer..
            sExecutaConsulta(SqlCount & Sql)
            VBLibrary.VB6Methods.DoEvents6()


            If dset.EOF Then Exit Sub

            Dim lQtd As Integer
            Dim lPercent As Single
            ' lPercent is the progress step per record; for example, 400 records give 0.25, so the
            ' bar reaches 100 on the last one, and a zero count leaves both values at 0.
            If dset("soma").Value > 0 Then
                lPercent = 100 / dset("soma").Value
                lQtd = dset("soma").Value
            End If

            ' The order clause is appended only after the count query has used Sql, and it goes
            ' into the field itself, so Sql no longer matches what sMontaSQL built.
            Sql += " order by "

            ' Each ordering ends with person name and date so records of the same person and day
            ' arrive together; options 2 and 4 sort the same way.
            If optQbr.Item(1).Value = True Then
                Sql += " empCodEmpresa, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf optQbr.Item(2).Value = True Then
                Sql += " empCodEmpresa, FILNROFILIAL, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf optQbr.Item(3).Value = True Then
                Sql += " empCodEmpresa, LOTCODLOTACAO, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf optQbr.Item(4).Value = True Then
                Sql += " empCodEmpresa, FILNROFILIAL, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf optQbr.Item(5).Value = True Then
                Sql += " MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            ElseIf optQbr.Item(8).Value = True Then
                Sql += " CPA_OCORRENCIA_PONTO.CODOCORRENCIA, MTENOMEEXTENSO, CPA_IMAGEM_PONTO.DATAMARCADA"
            End If

            sExecutaConsulta(SqlCampos & Sql)
            VBLibrary.VB6Methods.DoEvents6()

            CrMsgAviso1.Fecha()

            Dim sConta As Integer = 0
            Dim x As Integer = 1
            ' The sentinels (person 0, date 01/01/1999) differ from the first record, so the first
            ' pass moves x from 1 to 2.
            iLinhaAnt = 0
            lCodPessoa = 0
            sData = "01/01/1999"
            Dim iColDesc As Short

            While Not dset.EOF

                sConta += 1
                CR77Lib.oProgresso.CR_SetProgresso("Registros " & sConta & "/" & lQtd, lPercent * sConta)

                iColDesc = vlColunas.IndexOf(dset("Descricao").Value) + 47

                ' A new row starts only when person or date changes, so adjacent records of the
                ' same person and day share row x and differ only in their occurrence column.
                If lCodPessoa <> dset("MTECODPESSOA").Value Or CDate(sData) <> CDate(dset("DATAMARCADA").Value) Then
                    x += 1
                    lCodPessoa = dset("MTECODPESSOA").Value
                    sData = dset("DATAMARCADA").Value
                End If

                AdicionaLinhaXLS(vlPlanilha, vlPasta, x, dset, iColDesc)
                dset.MoveNext()
            End While
            VBLibrary.VB6Methods.DoEvents6()

            ' The whole array is written at once into a 100000 by 200 block from A1, with element
            ' (r, c) going to row r+1, column c+1.
            vlPasta.Range("A1").Resize(100000, 200).Value = vlArrayExpXLS

            lCodPessoa = 0 'volta valor padrao p pegar infos da pessoa
            CR77Lib.oProgresso.CR_Termina()

            ' Formatting gets data rows 2 to x and the address of the last occurrence header.
            FormataDocXLS(vlPlanilha, vlPasta, 2, x, vlColuna)

            'grava o arquivo..
            vlPastas.SaveAs(vlArquivo)

            vlPlanilha.Quit()

            VBLibrary.VB6Methods.MsgBox6("Processo Concluido!", MsgBoxStyle.Information, "Exportação")

        Catch ex As Exception
            CR77Lib.oProgresso.CR_Termina()
            CrMsgAviso1.Fecha()
            ' vlPlanilha stays Nothing when the failure happens before Excel is created, so Quit
            ' runs only on a started instance.
            If vlPlanilha IsNot Nothing Then vlPlanilha.Quit()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "AVISO - " & "sGeraExcel")
        End Try

    End Sub

End Class
