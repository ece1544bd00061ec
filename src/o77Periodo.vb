Option Strict Off
Option Explicit On

'=========================================================
'== Período de apuração de uma competência (AAAAMM) pelo
'== dia de fechamento do ponto. Fechamento 0: o mês da
'== competência. Fechamento D: do dia D+1 do mês anterior
'== ao dia D do mês da competência (com D = 20, 202402 vai
'== de 21/01/2024 a 20/02/2024, e o dia 21 é o índice 1 da
'== competência seguinte). P1 é a parte no primeiro mês,
'== P2 a parte no segundo (zerada num período de um mês só).
'=========================================================
Friend Class o77Periodo
    ' dd/mm/aaaa
    Public DataInicio As String = ""
    Public DataTermino As String = ""
    Public NDias As Short
    Public P1Ano As Short
    Public P1Mes As Short
    Public P1DiaInicio As Short
    Public P1DiaFim As Short
    Public P1NDias As Short
    Public P2Ano As Short
    Public P2Mes As Short
    Public P2DiaInicio As Short
    Public P2DiaFim As Short
    Public P2NDias As Short

    Private mInicio As Date
    Private mTermino As Date

    ' A competência vem como AAAAMM ou como o texto da máscara (AAAA/MM ou MM/AAAA).
    Public Sub Monta(ByVal pCompetencia As Object, ByVal pDiaFechamento As Short)
        Dim sComp As String = Trim("" & pCompetencia)
        Dim vPartes() As String = Split(sComp, "/")
        Dim iAno, iMes As Integer
        Dim dMes, dAnterior As Date

        If vPartes.Length = 2 And Len(vPartes(0)) = 4 Then
            iAno = CInt(vPartes(0)) : iMes = CInt(vPartes(1))
        ElseIf vPartes.Length = 2 Then
            iMes = CInt(vPartes(0)) : iAno = CInt(vPartes(1))
        Else
            iAno = CInt(sComp) \ 100 : iMes = CInt(sComp) Mod 100
        End If
        ' Como no VB6, um mês além de 12 passa ao ano seguinte (DateSerial).
        dMes = DateSerial(iAno, iMes, 1)

        If pDiaFechamento <= 0 Then
            mInicio = dMes
            mTermino = dMes.AddMonths(1).AddDays(-1)
        Else
            ' Um fechamento além do fim do mês fica no último dia (fechamento 31 em fevereiro).
            dAnterior = dMes.AddMonths(-1)
            mInicio = New Date(dAnterior.Year, dAnterior.Month, Math.Min(pDiaFechamento, Date.DaysInMonth(dAnterior.Year, dAnterior.Month))).AddDays(1)
            mTermino = New Date(dMes.Year, dMes.Month, Math.Min(pDiaFechamento, Date.DaysInMonth(dMes.Year, dMes.Month)))
        End If

        DataInicio = mInicio.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        DataTermino = mTermino.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        NDias = CShort((mTermino - mInicio).Days + 1)

        P1Ano = mInicio.Year
        P1Mes = mInicio.Month
        P1DiaInicio = mInicio.Day
        If mInicio.Month = mTermino.Month And mInicio.Year = mTermino.Year Then
            P1DiaFim = mTermino.Day
            P2Ano = 0
            P2Mes = 0
            P2DiaInicio = 0
            P2DiaFim = 0
            P2NDias = 0
        Else
            P1DiaFim = Date.DaysInMonth(mInicio.Year, mInicio.Month)
            P2Ano = mTermino.Year
            P2Mes = mTermino.Month
            P2DiaInicio = 1
            P2DiaFim = mTermino.Day
            P2NDias = mTermino.Day
        End If
        P1NDias = P1DiaFim - P1DiaInicio + 1
    End Sub

    ' Índice do dia no período: o primeiro dia é 1. Um dia fora do período dá índice abaixo de 1
    ' ou acima de NDias.
    Public Function GetIndice(ByVal pData As Object) As Short
        Dim dData As Date = CDate(fBDData(pData))
        Return CShort((dData.Date - mInicio).Days + 1)
    End Function

End Class
