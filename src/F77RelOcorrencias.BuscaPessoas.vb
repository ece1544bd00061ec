' Converts typed hour strings to minutes and finds people whose chosen occurrence code repeats on
' consecutive day indexes back from a retroactive date. fBuscaPessoas sets the pay period from
' that date through Oper and reads every occurrence with the code on that day. For each person it
' walks their records from newest to oldest. When the run of matching days reaches the count in
' txQtdeDias, the person is written to CPA_TEMP and added to a comma-separated result.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBLibrary

Partial Class F77RelOcorrencias
    Inherits VBLibrary.VB6Form

#Region "Funções"
    Private Function ConverteHora(ByVal pHora As String) As Int16
        Dim vHoraAlterada As String
        vHoraAlterada = ""
        ' Any input that is rejected returns 0 through this preset value.
        ConverteHora = 0
        If Trim(pHora) = "" Then
            Exit Function
        End If
        ' Pads by length: "7" becomes "07:00" and "0830" becomes "08:30". Inputs longer than five
        ' characters are cut to their first five.
        If VB6Methods.Len6(pHora) = 1 Then
            vHoraAlterada = "0" & pHora & ":" & "00"
        ElseIf VB6Methods.Len6(pHora) = 2 Then
            vHoraAlterada = pHora & ":" & "00"
        ElseIf VB6Methods.Len6(pHora) < 5 Then
            If Mid(pHora, 3, 1) = ":" Then
                Exit Function
            End If
            vHoraAlterada = Microsoft.VisualBasic.Left(pHora, 2) & ":" & Microsoft.VisualBasic.Right(pHora, 2)
        ElseIf VB6Methods.Len6(pHora) > 5 Then
            vHoraAlterada = CStr(Microsoft.VisualBasic.Left(pHora, 5))
        Else
            vHoraAlterada = pHora
        End If

        Dim Vhora1 As Int16
        Vhora1 = Microsoft.VisualBasic.Left(vHoraAlterada, 2)
        Dim Vhora2 As Int16
        Vhora2 = Microsoft.VisualBasic.Right(vHoraAlterada, 2)
        ' Hour 24 is accepted only as midnight, because the minutes are forced to zero: "24:15"
        ' gives 1440. Otherwise "08:30" gives 8*60+30 = 510.
        If Vhora1 < 0 Or Vhora1 > 24 Then
            Exit Function
        End If
        If Vhora2 < 0 Or Vhora2 > 59 Then
            Exit Function
        End If
        If Vhora1 = 24 Then
            Vhora2 = 0
        End If
        ConverteHora = CShort(Vhora1 * 60 + Vhora2)
    End Function

#End Region
    Function fBuscaPessoas(ByRef pOcor As Int16) As String

        Dim Sql As String = ""
        Dim Indice As Int16
        ' The competence is the date's month as YYYYMM, so it can be concatenated into the SQL as
        ' a number.
        Dim vCompetencia As String = VB6Methods.Format6(Me.txDataRetroagida.FormattedText, "YYYYMM", 0, 0)
        Dim vCompAnterior As String = ""
        Dim vRetorno As String = ""
        Dim vInserir As String = ""

        Dim RsOcorre As ADODB.Recordset
        Dim RsFaltas As ADODB.Recordset

        Dim DataInicial As Date
        Dim DataFinal As Date
        With Oper
            .Monta(vCompetencia, oRegParam.DiaFechamPonto)
            DataInicial = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            DataFinal = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)

            'Se a data imputada está dentro do mesmo período de apuração
            If VB6Methods.CDate6(Me.txDataRetroagida.FormattedText) >= DataInicial And VB6Methods.CDate6(Me.txDataRetroagida.FormattedText) <= DataFinal Then
                vCompAnterior = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6(Me.txDataRetroagida.FormattedText)), "YYYYMM", 0, 0)
                'data menor que período de apuração
            ElseIf VB6Methods.CDate6(Me.txDataRetroagida.FormattedText) < DataInicial Then
                vCompetencia = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6(Me.txDataRetroagida.FormattedText)), "YYYYMM", 0, 0)
                vCompAnterior = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -2, VB6Methods.CDate6(Me.txDataRetroagida.FormattedText)), "YYYYMM", 0, 0)
                .Monta(vCompetencia, oRegParam.DiaFechamPonto)
                'data maior que período de apuração
            ElseIf VB6Methods.CDate6(Me.txDataRetroagida.FormattedText) > DataFinal Then
                vCompAnterior = vCompetencia
                vCompetencia = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", 1, VB6Methods.CDate6(Me.txDataRetroagida.FormattedText)), "YYYYMM", 0, 0)
                .Monta(vCompetencia, oRegParam.DiaFechamPonto)
            End If
        End With
        ' Rows are matched on the Indice column against the value Oper gives for the date inside
        ' the rebuilt period.
        Indice = Oper.GetIndice(txDataRetroagida.FormattedText)

        Sql = "select * From cpa_ocorrencia_ponto "
        Sql = Sql & " Where Competencia = " & vCompetencia
        Sql = Sql & " and CodOcorrencia IN (" & CStr(pOcor) & ")"
        Sql = Sql & " and indice = " & CStr(Indice)

        RsOcorre = HSIS.BDConexao.Execute(Sql, , 0)

        If RsOcorre.EOF = False Then

            While Not RsOcorre.EOF
                Dim vAchouPessoa As Boolean
                Dim vInseri As Boolean
                Dim vQuantOcorre As Int16
                Dim vIndice As Int16

                ' Procura as Faltas da mesma pessoa do período anterior
                Sql = "select * From cpa_ocorrencia_ponto "
                ' Reads two competences in descending order, so a run can continue backwards
                ' across the period boundary.
                Sql = Sql & " Where (Competencia >= " & vCompAnterior
                Sql = Sql & " and Competencia <= " & vCompetencia & ")"
                Sql &= " and CodPessoa = " & RsOcorre.Fields("CodPessoa").Value
                Sql &= " order by Competencia desc, INDICE desc "
                RsFaltas = HSIS.BDConexao.Execute(Sql, , 0)

                If RsFaltas.EOF = False Then
                    vAchouPessoa = False
                    vQuantOcorre = 0
                    vIndice = CShort(0)
                    vInserir = ""
                    While RsFaltas.EOF = False

                        ' Rows after the chosen day are skipped; counting starts at the first row
                        ' with its index.
                        If Indice = RsFaltas.Fields("Indice").Value Then
                            vAchouPessoa = True
                        End If
                        If vAchouPessoa = True Then
                            vInseri = False
                            'Conta as ocorrencias retroativas no intervalo de dias informado 
                            vIndice = RsFaltas.Fields("Indice").Value
                            ' Consumes every row of one day index. Each matching row adds one to
                            ' the count, so two matching rows on the same day count twice.
                            While vIndice = RsFaltas.Fields("Indice").Value
                                If RsFaltas.Fields("CodOcorrencia").Value = pOcor Then
                                    vQuantOcorre = CShort(vQuantOcorre + 1)
                                    vInseri = True
                                    vInserir = vInserir & "Insert into CPA_TEMP VALUES (" & HSIS.NroEstacao & "," & RsOcorre.Fields("CodPessoa").Value & "," & RsFaltas.Fields("Competencia").Value & "," & RsFaltas.Fields("Indice").Value & ");"
                                End If
                                RsFaltas.MoveNext()
                                If RsFaltas.EOF = True Then
                                    Exit While
                                End If
                            End While

                            ' A day with no matching row breaks the run, and the person is
                            ' dropped.
                            If vInseri = False Then
                                Exit While
                            Else
                                ' Only an exact match adds the person. Example: with 3 required
                                ' and matches on indexes 10, 9 and 8, the person is added at index
                                ' 8 with three inserts.
                                If vQuantOcorre = txQtdeDias.Text Then
                                    vRetorno = vRetorno & RsOcorre.Fields("CodPessoa").Value & ","
                                    If vInserir = "" Then
                                        Exit While
                                    End If
                                    'Vai Inserir os codigos de Pessoa na CPA_TEMP
                                    HSIS.BDConexao.Execute(IIf(HSIS.BDClasse = 1, "Begin " & vInserir & " End;", vInserir), , -1)
                                    vInserir = ""
                                    Exit While
                                End If
                            End If
                        End If

                        ' The cursor advances here only while searching for the start day. After
                        ' that, the inner loop moves it.
                        If vAchouPessoa = False Then RsFaltas.MoveNext()
                    End While
                End If
                RsFaltas.Close()
                ' The counters are reset only when the person has records, so vInserir never
                ' carries rows from one person to the next.
                RsOcorre.MoveNext()
            End While
        End If
        RsOcorre.Close()
        Return vRetorno
    End Function

    Private Sub TxCodConsulta_Change() Handles TxCodConsulta.Change

    End Sub

#Region "Objetos da Forma"
    Private Sub TxNome_Change() Handles TxNome.Change

        ' Every edit to the name field passes the same fixed code to CRTBAR2.CR_SetBarra.
        CRTBAR2.CR_SetBarra("222110")

    End Sub

#End Region

End Class
