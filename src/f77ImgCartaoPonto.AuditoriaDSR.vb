' Keeps an audit record of excused occurrences, tests whether a table can be queried, and starts
' the weekly check of absences and late arrivals for the person on the form. All database access
' goes through HSIS.BDConexao. The audit routine fills the shared oAudAbono object, then probes
' CPA_OCORRENCIA through fExisteRegistro to find which Sindicato and TpPessoa scope holds the
' original occurrence, and finally calls Salva. sGeraDSR_Dig reads the occurrence codes configured
' for the person's sindicato. It then works out the competence period and passes one
' Sunday-bounded week to BuscaFaltasAtrasos.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CR77Tipos
Imports CR77Glo
Imports VBLibrary
Imports CRCalUnv80

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Declared WithEvents so that this partial class can handle events raised by these child
    ''' forms.
    ''' </summary>
    Dim WithEvents fAlteraHorarioIMG As f77AlteraHorarioIMG
    Dim WithEvents fCadAFDTMot As f77CadAFDTMotivos
    Dim WithEvents fCadOcorr As f77CadOcorrenciasNew

    Private Sub pSalvaLogAuditoriaAbonamento(ByRef pCodPessoaAbonada As Integer, _
                                   ByRef pCodOcorrencia As Integer, ByRef pDescOcorrencia As String, _
                                   ByRef pCodOcorrenciaAb As Integer, ByRef pDescOcorrenciaAB As String, _
                                   ByRef pValor As Integer, _
                                   ByRef pCodJustificativa As Integer, ByRef pDescJustificativa As String, _
                                   ByRef pDataAbonada As Object _
                                   )

        Dim sSQL As String = ""
        Dim sCodSind As String = ""
        Dim sTpPess As String = ""


        ' Any runtime error jumps to TrataErro, which resumes at the exit. A failing lookup or
        ' save then ends the routine with no message and no audit record.
        On Error GoTo TrataErro

        ' The company, branch, date, time, station, competence, index and user fields are filled
        ' before BuscaChave is called. The descriptive fields of the person and the occurrence are
        ' filled after it.
        With oAudAbono
            .CodEmpresa = HSIS.CodEmpresa
            .Filial = CRMATR1.CR_oNroFilial
            .DataOper = VB6Methods.Format6(Today, "dd/mm/yyyy", 0, 0)
            .HoraOper = VB6Methods.Format6(TimeOfDay, "HH:MM:SS", 0, 0)
            .DataAbonada = VB6Methods.Format6(pDataAbonada, "dd/mm/yyyy", 0, 0)
            .Estacao = HSIS.NroEstacao
            .Competencia = Val(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
            .Index = CR77LIB.oModObj.f77SequenciaGenerica("CPA_AUDITA_ABONO", "caaIndex")
            .CodUser = HSIS.UsrNome
            .TotalSet = False
            .BuscaChave()
            .NomeUser = lblNomeUser.Caption
            .TpPessAbonado = CR77LIB.oModObj.CR_fGetTipoPessoa(pCodPessoaAbonada)
            .MatriculaAbonado = CR77LIB.oModObj.CR_fGetMatrExterna(pCodPessoaAbonada)
            .NomeAbonado = CR77LIB.oModObj.CR_fGetNomePessoa(pCodPessoaAbonada)
            .CodEmpLotac = CR77LIB.P_EmpLotac
            .CodLotacao = CR77LIB.oModObj.CR_fGetCodLotPessoa(pCodPessoaAbonada)
            ' This line reads CodEmpLotac and CodLotacao, so it must stay after the two lines that
            ' set them.
            .DescLotacao = CR77LIB.oModObj.CR_fGetNomeLotacao(.CodEmpLotac, .CodLotacao)
            .CodOcorrOrig = pCodOcorrencia
            .DescOcorrOrig = pDescOcorrencia
            .CodOcorrDest = pCodOcorrenciaAb
            .DescOcorrDest = pDescOcorrenciaAB
            .ValorHora = pValor
            .ValorHoraTexto = oCadHor.ConvInt2Hora(pValor, ":")
            .CodJustificativa = pCodJustificativa
            .Justificativa = pDescJustificativa
            .CodPessoa = pCodPessoaAbonada

            sCodSind = CR77LIB.oModObj.CR_f76GetCodSindicato(pCodPessoaAbonada)
            sTpPess = CR77LIB.oModObj.CR_fGetTipoPessoa(pCodPessoaAbonada)

            '// Procura a ocorrencia da origem na tabela de ocorrencias

            '// Procura a ocorrencia por sindicato e tipo pessoa
            sSQL = ""
            ' Step one: look for an exact row with the same code, the person's sindicato and the
            ' person's TpPessoa. String values have their quotes doubled, and the integer code is
            ' appended as it is.
            sSQL = sSQL & " SELECT Codigo FROM CPA_OCORRENCIA"
            sSQL = sSQL & " WHERE Codigo = " & pCodOcorrencia
            sSQL = sSQL & " AND Sindicato = '" & Replace(sCodSind, "'", "''") & "'"
            sSQL = sSQL & " AND TpPessoa = '" & Replace(sTpPess, "'", "''") & "'"

            If fExisteRegistro(sSQL) Then

                .CodSindOcorrOrig = sCodSind
                .CodTpPessOcorrOrig = sTpPess

            ElseIf L_LIB.oRegParam.TipoAbragOcor = 0 Then

                '// Se nao achou, procura se existe POR SIND/XX
                sSQL = ""
                sSQL = sSQL & " SELECT Codigo FROM CPA_OCORRENCIA"
                sSQL = sSQL & " WHERE Codigo = " & pCodOcorrencia
                sSQL = sSQL & " AND Sindicato = '" & Replace(sCodSind, "'", "''") & "'"
                sSQL = sSQL & " AND TpPessoa = 'XX'"

                If fExisteRegistro(sSQL) Then

                    .CodSindOcorrOrig = sCodSind
                    .CodTpPessOcorrOrig = "XX"

                Else

                    .CodSindOcorrOrig = "XXX"
                    .CodTpPessOcorrOrig = "XX"

                End If

            ElseIf L_LIB.oRegParam.TipoAbragOcor = 1 Then

                '// Se nao achou, procura se existe POR XXX/TPPESS

                sSQL = ""
                sSQL = sSQL & " SELECT Codigo FROM CPA_OCORRENCIA"
                sSQL = sSQL & " WHERE Codigo = " & pCodOcorrencia
                sSQL = sSQL & " AND Sindicato = 'XXX'"
                sSQL = sSQL & " AND TpPessoa = '" & Replace(sTpPess, "'", "''") & "'"

                If fExisteRegistro(sSQL) Then

                    .CodSindOcorrOrig = "XXX"
                    .CodTpPessOcorrOrig = sTpPess

                Else

                    '// se nao achou, define POR xxx/XX
                    .CodSindOcorrOrig = "XXX"
                    .CodTpPessOcorrOrig = "XX"

                End If
            Else


                sSQL = ""
                sSQL = sSQL & " SELECT Codigo FROM CPA_OCORRENCIA"
                sSQL = sSQL & " WHERE Codigo = " & pCodOcorrencia
                sSQL = sSQL & " AND Sindicato = '" & Replace(CR77LIB.oModObj.CR_fBuscaLotPonto(CR77LIB.oModObj.CR_fGetCodLotPessoa(pCodPessoaAbonada)), "'", "''") & "'"
                sSQL = sSQL & " AND TpPessoa = 'XX'"

                If fExisteRegistro(sSQL) Then

                    .CodSindOcorrOrig = CR77LIB.oModObj.CR_fBuscaLotPonto(CR77LIB.oModObj.CR_fGetCodLotPessoa(pCodPessoaAbonada))
                    .CodTpPessOcorrOrig = "XX"

                Else

                    '// se nao achou, define POR xxx/XX
                    .CodSindOcorrOrig = "XXX"
                    .CodTpPessOcorrOrig = "XX"

                End If

            End If
            ' Salva runs only after one scope branch has set both CodSindOcorrOrig and
            ' CodTpPessOcorrOrig.
            .Salva()
        End With

TrataFim:

Exit Sub
TrataErro:
    Resume TrataFim

End Sub

    ''' <summary>
    ''' Returns True when the query yields at least one row, and closes the recordset before
    ''' returning. It has no error handler, so failures go to the caller's handler.
    ''' </summary>
    Private Function fExisteRegistro(ByVal pSQL As String) As Boolean
        Dim rsAux As Recordset
        rsAux = HSIS.BDConexao.Execute(pSQL)
        fExisteRegistro = (rsAux.EOF = False)
        rsAux.Close()
        rsAux = Nothing
    End Function

    ''' <summary>
    ''' Returns True when a SELECT on the table runs without error. Any error, including a missing
    ''' table, gives False.
    ''' </summary>
    Public Function fSeJaExisteTabela(ByVal pTabela As String) As Boolean

        On Error GoTo TrataErro

        ' Rejects any name that holds a character other than a letter, digit, underscore or dot.
        ' For example, "dbo.CPA_X" passes and "CPA X" fails. An empty name passes this check, but
        ' the SELECT then errors, so the result is False.
        If pTabela Like "*[!A-Za-z0-9_.]*" Then
            fSeJaExisteTabela = False
            Exit Function
        End If

        HSIS.BDConexao.Execute("SELECT * FROM " & pTabela)

        fSeJaExisteTabela = True

TrataFim:
        Exit Function

TrataErro:
        fSeJaExisteTabela = False
        Resume TrataFim

    End Function


    Private Sub sGeraDSR_Dig()

        Dim oHora As o77CartaoPonto
        Dim oDiaOcor As o77DiaOcorrencia
        Dim oPer As o77Periodo
        Dim rs As Recordset
        Dim sSQL As String = ""
        Dim iCont As Short = 0
        Dim sDtDe, sDtAte As String
        Dim sObjId As String = ""
        Dim iNUmFaltasValidas As Integer = 0
        Dim base11 As System.DateTime
        Dim i As System.DateTime
        Dim base12 As System.DateTime
        Dim sHora As String = ""
        Dim iDiaFECH As Short

        Dim M_Pilha As New Stack(Of Integer)

        Dim iCampos As Short

        Dim lHOrasAEvento As Double = 0

        Dim sProporc As Boolean

        On Error GoTo TrataErro


        ' oHora gets the class and connection from the login library. oDiaOcor carries the person
        ' and competence that BuscaFaltasAtrasos receives.
        oHora = New CtrPto.o77CartaoPonto
        oDiaOcor = New CtrPto.o77DiaOcorrencia
        oPer = New CtrPto.o77Periodo

        oHora.BDClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(oHora.BDConexao)

        With oDiaOcor
            .CodPessoa = oPessoa.CodPessoa
            .Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
            .TpPessoa = oPessoa.TpPes

        End With

        sObjId = ""

        sSQL = "select * from cpa_ocorrencia_dsr where sindicato='" & Replace(oPessoa.CodSindicato, "'", "''") & "'"

        rs = HSIS.BDConexao.Execute(sSQL)

        ' A sindicato with no configured rows skips all processing and only closes the recordset
        ' at Fim.
        If rs.EOF Then
            GoTo Fim
        End If

        ' Codes build up as a comma list, for example rows 10 and 12 give "10,12," before
        ' trimming. Quantidade and Proporcional are overwritten on each row, so the values from
        ' the last row read are the ones used.
        Do While rs.EOF = False
            sObjId = sObjId & (rs.Fields("CodigoOcor").Value & ",")
            iNUmFaltasValidas = rs.Fields("Quantidade").Value

            If Val("" & rs.Fields("Proporcional").Value) = 0 Then
                sProporc = False
            Else
                sProporc = True
            End If
            rs.MoveNext()
        Loop

        sObjId = VB.Left(sObjId, VB6Methods.Len6(sObjId) - 1)

        iDiaFECH = Val(L_LIB.oRegParam.DiaFechamPonto & "")

        ' With closing day 0, the period is the calendar month. The year comes from the first four
        ' characters of the competence and the month from the last two, so "202403" gives
        ' 01/03/2024 to the last day of March. Any other closing day takes the limits from oPer
        ' after Monta.
        If iDiaFECH = 0 Then
            oPer.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), iDiaFECH)
            base11 = VB6Methods.CDate6("01" & "/" & VB.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & VB.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))
            base12 = VB6Methods.CDate6(CR77Lib.oLib.CR_fUltimoDiaMes(CShort(VB.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2)), CShort(VB.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))) & "/" & VB.Right(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 2) & "/" & VB.Left(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), 4))

        Else
            oPer.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), iDiaFECH)
            base11 = CType(oPer.DataInicio, DateTime)
            base12 = CType(oPer.DataTermino, DateTime)
        End If

        iCont = 0

        ' The scan starts at the date shown in lblData, not at the period start. It stops at the
        ' first Sunday, counting Sunday as weekday 1. Starting on Wednesday 6 Mar 2024, it reaches
        ' Sunday 10 Mar and checks 3 Mar to 9 Mar. When no Sunday falls on or before base12,
        ' BuscaFaltasAtrasos is not called.
        i = CDate(lblData.Text)
        Do While i <= base12

            iCont = iCont + 1

            If VB6Support.Weekday6(i, 1) = 1 Then

                sDtAte = VB6VariantMethods.DateAdd6("d", -1, i)
                sDtDe = VB6VariantMethods.DateAdd6("d", -7, i)
                ' iCont is replaced by the period index of that Sunday as oPer gives it, so the
                ' count kept during the scan is discarded.
                iCont = oPer.GetIndice(CStr(i))

                BuscaFaltasAtrasos(sDtDe, sDtAte, sObjId, lHOrasAEvento, iNUmFaltasValidas, sProporc, oDiaOcor, oPer, iCont, base12, sHora, iCampos)

                sDtDe = CStr(i)
                sDtAte = VB6VariantMethods.DateAdd6("d", 6, i)

                Exit Do
            End If

            i = i.AddDays(1)
        Loop

Fim:


        ' rs is Nothing only when an error happened before the query ran, so the close is guarded.
        If Not rs Is Nothing Then rs.Close()


        rs = Nothing

        Exit Sub


TrataErro:

        ' Unlike the audit routine, errors here are shown to the user before cleanup at Fim.
        VB6Methods.MsgBox6(Err().Number & " - " & Err().Description, MsgBoxStyle.Critical, 0)

        Resume Fim


    End Sub


End Class
