' Stands in for Microsoft Excel's automation object (ProgId Excel.Application), which the program
' creates to export spreadsheets: it keeps the cell values the program writes and saves them as an
' .xlsx file (Office Open XML). Formatting (fill, borders, fonts, number formats, filter, frozen
' panes, column widths) is accepted and not applied.
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public ReadOnly Property ActiveWindow As New Window
        Public Property Selection As Range

        Public Function Rows(ByVal pEndereco As String) As Range
            ' Excel takes these rows from the active sheet. The stub uses the sheet of the last
            ' Select, or else the first sheet of the workbook added last, and it throws when no
            ' workbook exists.
            Dim oPlan As Worksheet = If(Selection IsNot Nothing, Selection.Planilha, Workbooks.Item(Workbooks.Count - 1).Worksheets(1))
            Return oPlan.Range(pEndereco)
        End Function

        Public Sub Quit()
            ' Excel ends the whole application. The stub only drops its workbooks and selection,
            ' so cells not yet saved are lost without any prompt.
            Workbooks.Clear()
            Selection = Nothing
        End Sub
    End Class

    Public Class Workbooks
        Inherits List(Of Workbook)
        Private ReadOnly mApp As Application

        Friend Sub New(ByVal pApp As Application)
            mApp = pApp
        End Sub

        Public Overloads Function Add() As Workbook
            Dim oPasta As New Workbook(mApp)
            MyBase.Add(oPasta)
            Return oPasta
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly mPlanilhas As New List(Of Worksheet)

        Friend Sub New(ByVal pApp As Application)
            mPlanilhas.Add(New Worksheet(pApp) With {.Name = "Plan1"})
        End Sub

        Public ReadOnly Property Worksheets(ByVal pIndice As Integer) As Worksheet
            Get
                Return mPlanilhas(pIndice - 1)
            End Get
        End Property

        Public Sub SaveAs(ByVal pArquivo As String)
            ' An existing file is deleted without asking, where Excel asks first while its alerts
            ' are on.
            If File.Exists(pArquivo) Then File.Delete(pArquivo)
            Using zip As ZipArchive = ZipFile.Open(pArquivo, ZipArchiveMode.Create)
                Dim sPlan As New StringBuilder, sRels As New StringBuilder, sTipos As New StringBuilder
                For i As Integer = 1 To mPlanilhas.Count
                    sPlan.Append("<sheet name=""" & SecurityElement.Escape(mPlanilhas(i - 1).Name) & """ sheetId=""" & i & """ r:id=""rId" & i & """/>")
                    sRels.Append("<Relationship Id=""rId" & i & """ Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet" & i & ".xml""/>")
                    sTipos.Append("<Override PartName=""/xl/worksheets/sheet" & i & ".xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/>")
                    Grava(zip, "xl/worksheets/sheet" & i & ".xml", mPlanilhas(i - 1).Xml())
                Next
                Grava(zip, "[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types"">" &
                      "<Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/>" &
                      "<Default Extension=""xml"" ContentType=""application/xml""/>" &
                      "<Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/>" & sTipos.ToString() & "</Types>")
                Grava(zip, "_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">" &
                      "<Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
                Grava(zip, "xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"">" &
                      "<sheets>" & sPlan.ToString() & "</sheets></workbook>")
                Grava(zip, "xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">" & sRels.ToString() & "</Relationships>")
            End Using
        End Sub

        Private Shared Sub Grava(ByVal zip As ZipArchive, ByVal pNome As String, ByVal pXml As String)
            Using sw As New StreamWriter(zip.CreateEntry(pNome).Open(), New UTF8Encoding(False))
                sw.Write("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>")
                sw.Write(pXml)
            End Using
        End Sub
    End Class

    Public Class Worksheet
        Public Name As String = ""
        Friend ReadOnly App As Application
        Friend ReadOnly Celulas As New SortedDictionary(Of Long, String)
        Friend Const MaxLinhas As Integer = 1048576
        Friend Const MaxColunas As Integer = 16384

        Friend Sub New(ByVal pApp As Application)
            App = pApp
        End Sub

        ' "A1", "A1:AL1", "1:1" or "A:C".
        Public Function Range(ByVal pEndereco As String) As Range
            Dim m As Match = Regex.Match(pEndereco.Replace("$", "").ToUpperInvariant(), "^([A-Z]*)(\d*)(?::([A-Z]*)(\d*))?$")
            If Not m.Success Then Throw New ArgumentException("Endereço inválido: " & pEndereco)
            Dim c1 As Integer = Coluna(m.Groups(1).Value, 1), l1 As Integer = Linha(m.Groups(2).Value, 1)
            Dim c2 As Integer = c1, l2 As Integer = l1
            If m.Groups(1).Value = "" Then c2 = MaxColunas
            If m.Groups(2).Value = "" Then l2 = MaxLinhas
            If m.Groups(3).Success AndAlso (m.Groups(3).Value <> "" OrElse m.Groups(4).Value <> "") Then
                c2 = Coluna(m.Groups(3).Value, MaxColunas)
                l2 = Linha(m.Groups(4).Value, MaxLinhas)
            End If
            Return New Range(Me, l1, c1, l2, c2)
        End Function

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxLinhas, MaxColunas)
            End Get
        End Property

        Private Shared Function Coluna(ByVal pLetras As String, ByVal pPadrao As Integer) As Integer
            If pLetras = "" Then Return pPadrao
            Dim n As Integer = 0
            For Each ch As Char In pLetras
                n = n * 26 + (AscW(ch) - 64)
            Next
            Return n
        End Function

        Private Shared Function Linha(ByVal pNumero As String, ByVal pPadrao As Integer) As Integer
            Return If(pNumero = "", pPadrao, CInt(pNumero))
        End Function

        Friend Shared Function NomeColuna(ByVal pColuna As Integer) As String
            Dim s As String = ""
            Do While pColuna > 0
                s = ChrW(65 + (pColuna - 1) Mod 26) & s
                pColuna = (pColuna - 1) \ 26
            Loop
            Return s
        End Function

        Friend Function Xml() As String
            Dim sb As New StringBuilder("<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>")
            Dim iLinha As Integer = 0
            For Each kv As KeyValuePair(Of Long, String) In Celulas
                Dim l As Integer = CInt(kv.Key \ (MaxColunas + 1)), c As Integer = CInt(kv.Key Mod (MaxColunas + 1))
                If l <> iLinha Then
                    If iLinha <> 0 Then sb.Append("</row>")
                    sb.Append("<row r=""" & l & """>")
                    iLinha = l
                End If
                Dim sTexto As String = Regex.Replace(kv.Value, "[\x00-\x08\x0B\x0C\x0E-\x1F]", "")
                ' Every value is written as an inline text cell, so numbers and dates come out as
                ' text, unlike Excel, which keeps them as numbers.
                sb.Append("<c r=""" & NomeColuna(c) & l & """ t=""inlineStr""><is><t xml:space=""preserve"">" & SecurityElement.Escape(sTexto) & "</t></is></c>")
            Next
            If iLinha <> 0 Then sb.Append("</row>")
            Return sb.Append("</sheetData></worksheet>").ToString()
        End Function
    End Class

    Public Class Range
        Friend ReadOnly Planilha As Worksheet
        Private ReadOnly l1, c1, l2, c2 As Integer

        Public ReadOnly Property Interior As New Interior
        Public ReadOnly Property Font As New Font
        Public Property NumberFormat As String = ""
        Private ReadOnly mBordas As New Dictionary(Of Integer, Border)

        Friend Sub New(ByVal pPlanilha As Worksheet, ByVal pL1 As Integer, ByVal pC1 As Integer, ByVal pL2 As Integer, ByVal pC2 As Integer)
            Planilha = pPlanilha : l1 = pL1 : c1 = pC1 : l2 = pL2 : c2 = pC2
        End Sub

        Public ReadOnly Property Borders(ByVal pIndice As Integer) As Border
            Get
                If Not mBordas.ContainsKey(pIndice) Then mBordas(pIndice) = New Border
                Return mBordas(pIndice)
            End Get
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Planilha, 1, c1, Worksheet.MaxLinhas, c2)
            End Get
        End Property

        Public Function Resize(ByVal pLinhas As Integer, ByVal pColunas As Integer) As Range
            Return New Range(Planilha, l1, c1, l1 + pLinhas - 1, c1 + pColunas - 1)
        End Function

        Public Sub [Select]()
            Planilha.App.Selection = Me
        End Sub

        Public Sub AutoFilter()
        End Sub

        Public Sub AutoFit()
        End Sub

        ' A two-dimensional array fills the range from its first cell; a single value goes to the first cell.
        Public Property Value As Object
            Get
                ' Excel returns the typed value (a Double for a number) and, for a range of
                ' several cells, a two-dimensional array. The stub returns only the first cell's
                ' text, or Nothing when that cell is empty.
                Dim s As String = Nothing
                Planilha.Celulas.TryGetValue(Chave(l1, c1), s)
                Return s
            End Get
            Set(ByVal pValor As Object)
                Dim a As Array = TryCast(pValor, Array)
                If a Is Nothing OrElse a.Rank <> 2 Then
                    ' Excel writes a single value into every cell of the range; the stub writes it
                    ' only into the first cell.
                    Grava(l1, c1, pValor)
                    Return
                End If
                Dim b0 As Integer = a.GetLowerBound(0), b1 As Integer = a.GetLowerBound(1)
                ' Cells of the range past the array's end are left as they were, where Excel fills
                ' them with #N/A.
                For i As Integer = 0 To Math.Min(l2 - l1, a.GetUpperBound(0) - b0)
                    For j As Integer = 0 To Math.Min(c2 - c1, a.GetUpperBound(1) - b1)
                        Grava(l1 + i, c1 + j, a.GetValue(b0 + i, b1 + j))
                    Next
                Next
            End Set
        End Property

        Private Sub Grava(ByVal l As Integer, ByVal c As Integer, ByVal pValor As Object)
            Dim s As String = If(pValor Is Nothing OrElse IsDBNull(pValor), "", CStr(pValor))
            If s = "" Then Planilha.Celulas.Remove(Chave(l, c)) Else Planilha.Celulas(Chave(l, c)) = s
        End Sub

        Private Shared Function Chave(ByVal l As Integer, ByVal c As Integer) As Long
            Return CLng(l) * (Worksheet.MaxColunas + 1) + c
        End Function
    End Class

    Public Class Interior
        Public Pattern As Integer
        Public PatternColorIndex As Integer
        Public ThemeColor As Integer
        Public TintAndShade As Double
        Public PatternTintAndShade As Double
    End Class

    Public Class Border
        Public LineStyle As Integer
        Public ColorIndex As Integer
        Public TintAndShade As Double
        Public Weight As Integer
    End Class

    Public Class Font
        Public Bold As Boolean
    End Class

    Public Class Window
        Public SplitColumn As Integer
        Public SplitRow As Integer
        Public FreezePanes As Boolean
    End Class

End Namespace
