' Stands in for the maker's SQL translator CRSql80 (CRSql): turns the program's neutral SQL into the
' SQL of the database class. Markers: $[text] a text literal, %number a numeric literal, #number a decimal
' in the user's form (2,5), @date a date literal, column@ the outer side of a join, "in list (...)" an IN list.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace CRSql80

    Public Class CRSql

        Public Enum eSGBDP
            crEnumSGBDPl_Oracle = 1
        End Enum

        Public BDClasse As Short = 3
        Public CR_SQLGerado As String = ""
        Public CR_MsgErro As String = ""

        Private Shared ReadOnly rxNumero As New Regex("^\s*(-?\d+(?:\.\d+|,\d+(?!\s*,))?)")
        Private Shared ReadOnly rxDecimal As New Regex("^\s*(-?\d+(?:[.,]\d+)?)")
        Private Shared ReadOnly rxData As New Regex("^(\d{1,4}[/-]\d{1,2}[/-]\d{1,4}(?:\s+\d{1,2}:\d{2}(?::\d{2})?)?)")

        ' Returns False, with CR_MsgErro set, when a marker carries no valid value; CR_SQLGerado
        ' then holds the part translated so far.
        Public Function CR_Traduz(ByVal pSQL As String, Optional ByVal pExibeErro As Boolean = True) As Boolean
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            Dim s As String = Regex.Replace(pSQL, "\bin\s+list\s*\(", "IN (", RegexOptions.IgnoreCase)
            CR_MsgErro = ""
            Do While i < s.Length
                Dim c As Char = s(i)
                If c = "'"c Then
                    ' A literal already quoted passes unchanged.
                    Dim j As Integer = i + 1
                    Do While j < s.Length
                        If s(j) = "'"c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = "'"c Then j += 1 Else Exit Do
                        End If
                        j += 1
                    Loop
                    j = Math.Min(j, s.Length - 1)
                    sb.Append(s, i, j - i + 1)
                    i = j + 1
                ElseIf c = "$"c AndAlso i + 1 < s.Length AndAlso s(i + 1) = "["c Then
                    Dim j As Integer = s.IndexOf("]"c, i + 2)
                    If j < 0 Then Return Falha(sb, "Texto sem fechamento ']' na posição " & (i + 1))
                    sb.Append("'").Append(s.Substring(i + 2, j - i - 2).Replace("\", "\\").Replace("'", "''")).Append("'")
                    i = j + 1
                ElseIf c = "$"c AndAlso i + 1 < s.Length AndAlso Char.IsLetterOrDigit(s(i + 1)) Then
                    ' A text written without brackets ends at a blank, a comma or a parenthesis.
                    Dim m As Match = Regex.Match(s.Substring(i + 1), "^[^\s,()]+")
                    sb.Append("'").Append(m.Value.Replace("'", "''")).Append("'")
                    i += 1 + m.Length
                ElseIf c = "%"c Then
                    Dim m As Match = rxNumero.Match(s.Substring(i + 1))
                    If Not m.Success Then Return Falha(sb, "Valor numérico inválido na posição " & (i + 1))
                    sb.Append(m.Groups(1).Value.Replace(","c, "."c))
                    i += 1 + m.Length
                ElseIf c = "#"c Then
                    ' The next value of a list carries its own marker, so "#2,5" is two and a half.
                    Dim m As Match = rxDecimal.Match(s.Substring(i + 1))
                    If Not m.Success Then Return Falha(sb, "Valor numérico inválido na posição " & (i + 1))
                    sb.Append(m.Groups(1).Value.Replace(","c, "."c))
                    i += 1 + m.Length
                ElseIf c = "@"c Then
                    If i > 0 AndAlso (Char.IsLetterOrDigit(s(i - 1)) OrElse s(i - 1) = "_"c) Then
                        ' Outer-join marker: the join itself says LEFT JOIN here.
                        i += 1
                    Else
                        Dim m As Match = rxData.Match(s.Substring(i + 1))
                        Dim d As Date
                        If Not m.Success OrElse Not LeData(m.Groups(1).Value, d) Then Return Falha(sb, "Data inválida na posição " & (i + 1))
                        sb.Append(LiteralData(d))
                        i += 1 + m.Length
                    End If
                Else
                    sb.Append(c)
                    i += 1
                End If
            Loop
            CR_SQLGerado = sb.ToString()
            Return True
        End Function

        Private Function Falha(ByVal sb As StringBuilder, ByVal pMsg As String) As Boolean
            CR_SQLGerado = sb.ToString()
            CR_MsgErro = pMsg
            Return False
        End Function

        ' The program writes dates day first (dd/mm/yyyy) or year first.
        Private Shared Function LeData(ByVal pTexto As String, ByRef pData As Date) As Boolean
            Dim estilos As DateTimeStyles = DateTimeStyles.AllowWhiteSpaces
            If Regex.IsMatch(pTexto, "^\d{4}") Then Return Date.TryParse(pTexto, CultureInfo.InvariantCulture, estilos, pData)
            Return Date.TryParse(pTexto, CultureInfo.GetCultureInfo("pt-BR"), estilos, pData) OrElse Date.TryParse(pTexto, CultureInfo.CurrentCulture, estilos, pData)
        End Function

        Private Function LiteralData(ByVal d As Date) As String
            Dim sForm As String = If(d.TimeOfDay.Ticks = 0, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss")
            Select Case BDClasse
                Case 0 : Return d.ToString("\#MM\/dd\/yyyy HH:mm:ss\#", CultureInfo.InvariantCulture)
                Case 1 : Return "TO_DATE('" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "','YYYY-MM-DD HH24:MI:SS')"
                Case Else : Return "'" & d.ToString(sForm, CultureInfo.InvariantCulture) & "'"
            End Select
        End Function

    End Class

End Namespace
