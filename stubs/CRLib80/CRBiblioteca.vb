' Stands in for the maker's CRLib80.CRBiblioteca (CR77Lib.oLib): the general helpers of the screens:
' dates turned into the SQL literal of each database class, competences (YYYYMM), times, values,
' month and weekday names, and the value of a typed (masked) box.
Imports System.Globalization

Namespace CRLib80

    Public Class CRBiblioteca

        ' Database classes (CR77LibCnx.crSGBDP_*)
        Private Const BD_ACCESS As Short = 0
        Private Const BD_ORACLE As Short = 1
        Private Const BD_SQLSERVER As Short = 2
        Private Const BD_MYSQL As Short = 3
        Private Const BD_SYBASE As Short = 4
        Private Const BD_FIREBIRD As Short = 5
        Private Const BD_DB2 As Short = 6

        ' The library is written for Brazilian Portuguese: typed dates are dd/mm/yyyy.
        Private Shared ReadOnly PtBR As CultureInfo = New CultureInfo("pt-BR")

        Private Shared ReadOnly NomesMes() As String = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", _
            "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}
        Private Shared ReadOnly NomesDia() As String = {"Domingo", "Segunda-feira", "Terça-feira", "Quarta-feira", _
            "Quinta-feira", "Sexta-feira", "Sábado"}

        ' The value the user typed in a box: a masked box gives its characters without the mask's
        ' literals and blanks (a competence "2024/05" gives "202405", a time "08:30" gives "0830").
        Public Shared Function GetTextBoxValue(ByVal pCampo As Object) As String
            If TypeOf pCampo Is MaskedTextBox Then
                Dim m As MaskedTextBox = DirectCast(pCampo, MaskedTextBox)
                If m.MaskedTextProvider Is Nothing OrElse m.Mask = "" Then Return m.Text
                Return m.MaskedTextProvider.ToString(False, False).Replace(" ", "")
            End If
            If TypeOf pCampo Is Control Then Return DirectCast(pCampo, Control).Text
            If pCampo Is Nothing OrElse IsDBNull(pCampo) Then Return ""
            Return CStr(pCampo)
        End Function

        '-----------------------------------------------------------------------------------------
        ' Dates in SQL
        '-----------------------------------------------------------------------------------------

        ' A date (Date, or text typed as dd/mm/yyyy) as the SQL literal of the database class.
        Public Function CR_fFormatData(ByVal pData As Object, ByVal pBDClasse As Short) As String
            Return FormataDataSQL(pData, pBDClasse, "")
        End Function

        Public Function CR_FormatData(ByVal pData As Object, ByVal pBDClasse As Short) As String
            Return FormataDataSQL(pData, pBDClasse, "")
        End Function

        ' The same literal as a date-time column takes it; pHora ("hh:mm" or "hh:mm:ss") adds the
        ' time of day, empty gives midnight.
        Public Function CR_fFormatDataEdit(ByVal pData As Object, ByVal pBDClasse As Short, Optional ByVal pHora As String = "") As String
            Return FormataDataSQL(pData, pBDClasse, If(pHora = "", "00:00:00", pHora))
        End Function

        Public Function CR_FormatDataEdit(ByVal pData As Object, ByVal pBDClasse As Short, Optional ByVal pHora As String = "") As String
            Return FormataDataSQL(pData, pBDClasse, If(pHora = "", "00:00:00", pHora))
        End Function

        Private Shared Function FormataDataSQL(ByVal pData As Object, ByVal pBDClasse As Short, ByVal pHora As String) As String
            If pData Is Nothing OrElse IsDBNull(pData) OrElse Trim(CStr(pData)) = "" Then Return "Null"
            Dim d As Date = LeData(pData).Date
            If pHora <> "" Then
                Dim t As TimeSpan
                If TimeSpan.TryParse(pHora, CultureInfo.InvariantCulture, t) Then d = d.Add(t)
            End If
            Dim sData As String = d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Dim sHora As String = d.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
            Select Case pBDClasse
                Case BD_ACCESS
                    Return "#" & d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & If(pHora = "", "", " " & sHora) & "#"
                Case BD_ORACLE
                    If pHora = "" Then Return "TO_DATE('" & sData & "', 'yyyy-mm-dd')"
                    Return "TO_DATE('" & sData & " " & sHora & "', 'yyyy-mm-dd hh24:mi:ss')"
                Case BD_SQLSERVER, BD_SYBASE
                    ' yyyymmdd is read the same whatever the server's language.
                    Return "'" & d.ToString("yyyyMMdd", CultureInfo.InvariantCulture) & If(pHora = "", "", " " & sHora) & "'"
                Case BD_DB2
                    If pHora = "" Then Return "DATE('" & sData & "')"
                    Return "TIMESTAMP('" & sData & " " & sHora & "')"
                Case Else
                    ' MySql/MariaDB, Firebird: ISO text.
                    Return "'" & sData & If(pHora = "", "", " " & sHora) & "'"
            End Select
        End Function

        ' A Date stays as it is; text is read as a Brazilian date first, then in the current culture.
        Private Shared Function LeData(ByVal pData As Object) As Date
            If TypeOf pData Is Date Then Return CDate(pData)
            Dim s As String = Trim(CStr(pData))
            Dim d As Date
            If Date.TryParse(s, PtBR, DateTimeStyles.None, d) Then Return d
            Return CDate(s)
        End Function

        ' True when the text is a date (dd/mm/yyyy, or a competence yyyy/mm).
        Public Function CR_fIsDate(ByVal pData As Object) As Boolean
            If pData Is Nothing OrElse IsDBNull(pData) Then Return False
            If TypeOf pData Is Date Then Return True
            Dim s As String = Trim(CStr(pData))
            If s = "" OrElse Not Char.IsDigit(s(s.Length - 1)) Then Return False
            Dim d As Date
            Return Date.TryParse(s, PtBR, DateTimeStyles.None, d)
        End Function

        ' True when the text is a time of day hh:mm (hh 0-23, mm 0-59). A box left blank passes:
        ' the screens that need a time check for it themselves.
        Public Function CR_fIsTime(ByVal pHora As Object) As Boolean
            If pHora Is Nothing OrElse IsDBNull(pHora) Then Return True
            Dim s As String = Trim(CStr(pHora)).Replace("_", "")
            If s.Replace(":", "").Trim() = "" Then Return True
            Dim p() As String = s.Split(":"c)
            If p.Length < 2 OrElse p.Length > 3 Then Return False
            For Each x As String In p
                x = x.Trim()
                If x = "" OrElse x.Length > 2 OrElse Not IsNumeric(x) OrElse x.Contains(",") OrElse x.Contains(".") Then Return False
            Next
            If CInt(p(0)) > 23 OrElse CInt(p(1)) > 59 Then Return False
            If p.Length = 3 AndAlso CInt(p(2)) > 59 Then Return False
            Return True
        End Function

        '-----------------------------------------------------------------------------------------
        ' Competences and calendar
        '-----------------------------------------------------------------------------------------

        ' A competence is a year and month, typed yyyymm (or yyyy/mm): 0 when valid, 1 when not.
        Public Function CR_fValidaCompetencia(ByVal pCompetencia As Object) As crEnumValCompetencia
            Dim s As String = ""
            If pCompetencia IsNot Nothing AndAlso Not IsDBNull(pCompetencia) Then s = Trim(CStr(pCompetencia)).Replace("/", "")
            If s.Length <> 6 Then Return crEnumValCompetencia.cr1Invalido
            For Each c As Char In s
                If Not Char.IsDigit(c) Then Return crEnumValCompetencia.cr1Invalido
            Next
            Dim iAno As Integer = CInt(s.Substring(0, 4))
            Dim iMes As Integer = CInt(s.Substring(4, 2))
            If iAno < 1900 OrElse iMes < 1 OrElse iMes > 12 Then Return crEnumValCompetencia.cr1Invalido
            Return crEnumValCompetencia.cr0CompetenciaValida
        End Function

        ' The last day (28 to 31) of the month in the year.
        Public Function CR_fUltimoDiaMes(ByVal pMes As Object, ByVal pAno As Object) As Short
            Return CShort(Date.DaysInMonth(CInt(pAno), CInt(pMes)))
        End Function

        ' The name of the weekday: 1 Sunday .. 7 Saturday, as Weekday gives it.
        Public Function CR_fDiaDaSemana(ByVal pDia As Object) As String
            Dim i As Integer = CInt(pDia)
            If i < 1 OrElse i > 7 Then Return ""
            Return NomesDia(i - 1)
        End Function

        ' The name of the month 1..12; pAbreviado gives its first three letters.
        Public Function CR_fNomeDoMes(ByVal pMes As Object, Optional ByVal pAbreviado As Boolean = False) As String
            Dim i As Integer = CInt(pMes)
            If i < 1 OrElse i > 12 Then Return ""
            Return If(pAbreviado, NomesMes(i - 1).Substring(0, 3), NomesMes(i - 1))
        End Function

        '-----------------------------------------------------------------------------------------
        ' Values and texts
        '-----------------------------------------------------------------------------------------

        ' A value read from the database (number, or text with a decimal point) as a number in the
        ' user's format; an empty value is 0.
        Public Function CR_fFormataValor(ByVal pValor As Object) As String
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return "0"
            If TypeOf pValor Is String Then
                Dim s As String = Trim(CStr(pValor))
                If s = "" Then Return "0"
                Dim v As Double
                If Double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then Return CStr(v)
                Return CStr(CDbl(s))
            End If
            Return CStr(CDbl(pValor))
        End Function

        ' A value in the user's format (a number, or text such as "1.234,5000") as the number SQL
        ' takes: a decimal point and no thousands separator.
        Public Function CR_DesformatVlr(ByVal pValor As Object) As String
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return "0"
            If TypeOf pValor Is String Then
                If Trim(CStr(pValor)) = "" Then Return "0"
                Return CDbl(pValor).ToString(CultureInfo.InvariantCulture)
            End If
            Return Convert.ToDouble(pValor).ToString(CultureInfo.InvariantCulture)
        End Function

        Public Function CR_fDesformatVlr(ByVal pValor As Object) As String
            Return CR_DesformatVlr(pValor)
        End Function

        ' Hours whose fraction is minutes (1,30 = 1h30) as hours whose fraction is hundredths (1,50).
        Public Function CR_fConvMinParaCents(ByVal pValor As Object) As Double
            Dim v As Double = Math.Round(CDbl(pValor), 2)
            Dim iHoras As Double = Fix(v)
            Dim iMin As Double = Math.Round((v - iHoras) * 100)
            Return iHoras + Math.Round(iMin / 60, 4)
        End Function

        ' A text as it can go between quotes in SQL: quotes doubled, ends trimmed.
        Public Function CR_fCheckTexto(ByVal pTexto As Object) As String
            If pTexto Is Nothing OrElse IsDBNull(pTexto) Then Return ""
            Return Replace(Trim(CStr(pTexto)), "'", "''")
        End Function

    End Class

End Namespace
