Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary.VB6Methods
Partial Friend Class F77RelEspelhoPontoNew
	Inherits VBLibrary.VB6Form
	
    ''' <summary>
    ''' Whole hours come from Int and hundredths from the fraction rounded to two places. So 7.25
    ''' gives 420 + 15 = 435, and -1.25 gives Int -2 plus 75 hundredths (45 minutes), which is -75.
    ''' </summary>
    Public Function fConvCents2Min(ByVal pValor As Double) As Integer
        Dim VHora, VMin As Integer
        VHora = Int(pValor)
        VMin = VB6.Format6(100 * CDbl(VB6.Format6((pValor - VHora), "##0.00", 0, 0)), "##0", 0, 0)
        ' Hundredths of an hour become minutes: 8.50 gives 8*60 + 30 = 510.
        VHora = (VHora * 60) + CDbl(VB6.Format6((VMin / 100 * 60), "0", 0, 0))
        fConvCents2Min = VHora
    End Function

    ''' <summary>
    ''' Fix truncates toward zero. The result is a Short, so it must stay within 32767 minutes,
    ''' about 546 hours.
    ''' </summary>
    Public Function fConvHoras2Min(ByVal pValor As Double) As Short
        Dim VHora, VMin As Short
        VHora = Fix(pValor)
        VMin = VB6.Format6(100 * CDbl(VB6.Format6((pValor - VHora), "##0.00", 0, 0)), "##0", 0, 0)
        ' The two digits after the point are already minutes: 8.30 gives 8*60 + 30 = 510.
        VHora = (VHora * 60) + VMin
        fConvHoras2Min = VHora
    End Function


    ' Fills CPA_BANCO_HORAS for this station and the competence, as the time-bank report does: the
    ' balances and payments of the payroll (parameter 36) and the time bank of the competence's
    ' processed movement, one row per person, in minutes.
    Private Sub sGeraBH()
        Dim sCompet As String = CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompet)
        Dim sCompetFolha As String = sCompet
        Dim oRs As ADODB.Recordset
        Dim sSql As String
        Dim sRubricas As String = ""
        ' Keyed by person code, so the rows are inserted in ascending code order. Each array holds
        ' six minute totals in the order of vListas.
        Dim oTotais As New SortedDictionary(Of Integer, Integer())
        Dim vListas() As String

        With L_LIB.oRegParam
            ' A fifth character 1 in parameter 36 takes the payroll of the month before.
            If VB.Len(.BcoHorasFolha) = 5 And VB.Right(.BcoHorasFolha, 1) = "1" Then
                ' Competence text is yyyyMM, so January steps back to December of the year before.
                sCompetFolha = VB.Format(DateAdd("m", -1, DateSerial(CInt(VB.Left(sCompet, 4)), CInt(VB.Right(sCompet, 2)), 1)), "yyyyMM")
            End If
            ' The positions 0–5 here match the columns SaldoNeg through AtualPos written by the
            ' insert below.
            vListas = New String() {.BcoHorasSaldoNeg, .BcoHorasSaldoPos, .BcoHorasPagoNeg, .BcoHorasPagoPos, .BcoHorasAtualNeg, .BcoHorasAtualPos}
        End With

        ' Earlier rows of this station and competence are deleted first, so a rerun replaces
        ' totals instead of adding to them.
        CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_BANCO_HORAS where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao & " and Competencia = " & Val(sCompet))

        ' Payroll balances and payments (the first four lists).
        For i As Integer = 0 To 3
            ' Empty lists are skipped, so the IN clause gets no stray commas.
            If vListas(i) <> "" Then sRubricas = sRubricas & IIf(sRubricas = "", "", ",") & vListas(i)
        Next
        If sRubricas <> "" Then
            sSql = "select finCodPessoa, finCodigoRubrica, finValorReferencia from FICHAFINANC_HEADER, FICHAFINANC_DETALHE"
            sSql = sSql & " Where fihCodPessoa = finCodPessoa and fihTipoFolha = finTipoFolha and fihTipoFolhaSecund = finTipoFolhaSecund"
            sSql = sSql & " and fihDataCompet = finDataCompet and fihDtInicVigencia = finDtInicVigencia and fihCaracFolha = finCaracFolha"
            sSql = sSql & " and fihCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
            sSql = sSql & " and fihTipoFolhaSecund = '" & Replace(VB.Left(L_LIB.oRegParam.BcoHorasFolha, 4), "'", "''") & "'"
            sSql = sSql & " and fihDataCompet = " & Val(sCompetFolha) & " and finCodigoRubrica in (" & sRubricas & ")"
            If lCodPessoa > 0 Then sSql = sSql & " and fihCodPessoa = " & lCodPessoa
            oRs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
            Do While Not oRs.EOF
                For i As Integer = 0 To 3
                    ' Both the list and the code are wrapped in commas, so code 1 does not match
                    ' 12. A rubric found in several lists adds to each of those totals.
                    If InStr("," & Replace(vListas(i), " ", "") & ",", "," & oRs.Fields("finCodigoRubrica").Value & ",") <> 0 Then
                        ' Payroll references are decimal hours, so they go through fConvCents2Min.
                        fTotais(oTotais, oRs.Fields("finCodPessoa").Value)(i) += fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(oRs.Fields("finValorReferencia").Value))
                    End If
                Next
                oRs.MoveNext()
            Loop
            oRs.Close()
        End If

        ' The competence's time bank, from the processed movement (the last two lists).
        If vListas(4) <> "" Or vListas(5) <> "" Then
            sSql = "select CodPessoa, CodRubrica, Referencia from CPA_MOVIMENTO_APURADO, MATRICULA_EXTERNA"
            sSql = sSql & " Where CodPessoa = mteCodPessoa and Competencia = " & Val(sCompet)
            sSql = sSql & " and mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
            ' The comma is placed only when both lists are present.
            sSql = sSql & " and CodRubrica in (" & vListas(4) & IIf(vListas(4) <> "" And vListas(5) <> "", ",", "") & vListas(5) & ")"
            If lCodPessoa > 0 Then sSql = sSql & " and CodPessoa = " & lCodPessoa
            oRs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
            Do While Not oRs.EOF
                For i As Integer = 4 To 5
                    If InStr("," & Replace(vListas(i), " ", "") & ",", "," & oRs.Fields("CodRubrica").Value & ",") <> 0 Then
                        ' Movement references hold hours and minutes after the point, so they go
                        ' through fConvHoras2Min.
                        fTotais(oTotais, oRs.Fields("CodPessoa").Value)(i) += fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(oRs.Fields("Referencia").Value))
                    End If
                Next
                oRs.MoveNext()
            Loop
            oRs.Close()
        End If

        For Each oPessoa As KeyValuePair(Of Integer, Integer()) In oTotais
            ' The six totals are joined in column order. Only people matched by at least one query
            ' get a row.
            CR77LibLogin.HSIS.BDConexao.Execute("Insert into CPA_BANCO_HORAS (NroEstacao,CodPessoa,Competencia,SaldoNeg,SaldoPos,PagoNeg,PagoPos,AtualNeg,AtualPos) values (" &
                CR77LibLogin.HSIS.NroEstacao & "," & oPessoa.Key & "," & Val(sCompet) & "," & String.Join(",", oPessoa.Value) & ")")
        Next
    End Sub

    Private Function fTotais(ByVal pTotais As SortedDictionary(Of Integer, Integer()), ByVal pCodPessoa As Integer) As Integer()
        ' New Integer(5) makes six zeroed slots, indexes 0–5, created the first time a person
        ' appears.
        If Not pTotais.ContainsKey(pCodPessoa) Then pTotais(pCodPessoa) = New Integer(5) {}
        Return pTotais(pCodPessoa)
    End Function

End Class
