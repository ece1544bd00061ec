' Loads occurrence records into a list, checks the report inputs, and hands the export to either
' spreadsheet or CSV generation. sCarregaOcorrencias reads every occurrence from the database and
' matches each one against the in-memory union list. sImprime checks the competence and both
' dates, then calls sGeraExcel or sGeraCSV depending on the selected option. FormataDocXLS styles
' a finished worksheet through late-bound Excel automation, and ConverteHora turns typed time text
' into minutes since midnight.
Option Strict Off
Option Explicit On
Imports CRLib80.CRBiblioteca
Imports CR77Lib.CR77Bd
Imports CR77Lib.CR77EmprExecutora
Imports CR77Lib.CR77Tipos
Imports CR77Lib.CR77Msg
Imports CR77Lib.CR77FP
Imports CR77Lib.CR77LibGlob
Imports CR77Lib.CR77LibLogin
Imports CR77Lib.CR77Fases
Imports CR77Lib.CR77Menu
Imports VBLibrary.VB6Methods
Imports VisualBasic6_Support

Imports System.Data.SqlClient

Partial Friend Class F77RelOcorrenciasRec
	Inherits VBLibrary.VB6Form
	
	
	Private Sub sCarregaOcorrencias()
		Dim c77CadOcorrencia As New o77CadOcorrenciaNew
		Dim xRes As Short
		Dim xOcorrencia As New o77Ocorrencia
		Dim xSindicato As New Sindicatos
		Dim cnRec As ADODB.Connection
		
		Try
			' The union list is loaded once, before the loop, and then searched by code for each
			' occurrence.
			ListaSindicato = fListaSindicatos()
			With c77CadOcorrencia
				.BDClasse = HSIS.BDClasse
				cnRec = .BDConexao
				' The connection is read from the object, passed through SetaConexao, and assigned
				' back before Carrega runs, so the load uses the prepared connection.
				SetaConexao(cnRec)
				.BDConexao = cnRec
				.Carrega(0, 0, "XXX", "XX", True)
				For Each xOcorrencia In .Ocorrencias
					xSindicato = (From s In ListaSindicato Where s.CodSindicato = xOcorrencia.Sindicato).FirstOrDefault()
					' The item text uses fixed widths. The code is zero-padded to 4 characters (7
					' becomes "0007"). The description and union name are padded or cut to exactly
					' 100 characters. Because of this, the union code (3 characters), the ";" and
					' the person type always sit at the same positions.
					lstOcorrencias.AddItem(Strings.Right(String6(4, "0") & xOcorrencia.Codigo, 4) & " - " & Strings.Left(xOcorrencia.Descricao & IIf(xSindicato.NomeSindicato <> "", " - " & xSindicato.NomeSindicato, "") & Space(100), 100) & Strings.Left(xOcorrencia.Sindicato & Space(3), 3) & ";" & xOcorrencia.TpPessoa, -1)
					' Lets the form keep processing window messages while a long list loads.
					DoEvents6()
				Next
			End With
		Catch excp As Exception
			xRes = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sCarregaOcorrencias", 0)
		Finally
			c77CadOcorrencia = Nothing
			xOcorrencia = Nothing
		End Try
	End Sub
	
	Private Sub sImprime()
		On Error GoTo L1
		Dim xRes As Short
		
		' A True result here counts as a failed competence check: message 535 is shown and focus
		' returns to the field.
		If CR77Lib.oLib.CR_fValidaCompetencia(GetTextBoxValue(mskCompet)) Then
			xRes = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
			mskCompet.SetFocus()
		ElseIf Not IsDate6(txDataInicial.FormattedText) Then
			xRes = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
			txDataInicial.SetFocus()
			Exit Sub
		ElseIf Not IsDate6(txDataFinal.FormattedText) Then
			xRes = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
			txDataFinal.SetFocus()
			Exit Sub
		ElseIf optXLS.Checked Then
			sGeraExcel()
		Else
			sGeraCSV()
		End If
		
' Both the normal path and the error path end here, so the mouse pointer is always restored to the
' arrow.
L0:
		Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub
L1:
		xRes = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
		' When the error handler returns 5, execution continues after the failing statement; any
		' other answer jumps to L0.
		If xRes = 5 Then
			Resume Next
		Else
			Resume L0
		End If
	End Sub
	
	''' <summary>
	''' Returns minutes since midnight. For example, "8" becomes "08:00" and gives 480, "0930"
	''' becomes "09:30" and gives 570, and "24:15" gives 1440. Blank input gives 0. An hour above
	''' 24, minutes above 59, or 3–4 characters with ":" in third place return Nothing, which is 0
	''' for a Short.
	''' </summary>
	Private Function ConverteHora(ByVal pHora As String) As Short
		Dim vHora As String = ""
		vHora = ""
		ConverteHora = 0
		If Trim(pHora) <> "" Then
			If Len6(pHora) = 1 Then
				vHora = "0" & pHora & ":00"
			ElseIf Len6(pHora) = 2 Then
				vHora = pHora & ":00"
			ElseIf Len6(pHora) < 5 Then
				If Mid(pHora, 3, 1) = ":" Then
					Return Nothing
				End If
				vHora = Strings.Left(pHora, 2) & ":" & Strings.Right(pHora, 2)
			ElseIf Len6(pHora) > 5 Then
				vHora = Strings.Left(pHora, 5)
			Else
				vHora = pHora
			End If
			Dim vH As Short
			Dim vM As Short
			vH = CShort(Strings.Left(vHora, 2))
			vM = CShort(Strings.Right(vHora, 2))
			If vH < 0 Or vH > 24 Then
				Return Nothing
			ElseIf vM < 0 Or vM > 59 Then
				Return Nothing
			End If
			' Hour 24 is capped at 24:00, so the largest possible result is 1440.
			If vH = 24 Then
				vM = 0
			End If
			ConverteHora = vH * 60 + vM
		End If
	End Function
	
	Private Sub TxNome_Change() Handles TxNome.Change
		With CRTBAR2
			.CR_SetBarra("222110")
		End With
	End Sub
	
	''' <summary>
	''' pColFinal is appended after "A1:", so it must be a full cell address; for example, "AP1"
	''' gives A1:AP1. Any automation failure is shown in a message box and is not raised.
	''' </summary>
	Private Sub FormataDocXLS(ByRef oExcel As Object, ByRef oSheet As Object, ByVal pLinhaIni As Integer, ByVal pLinhaFim As Integer, ByVal pColFinal As String)
		Try
			
			oSheet.Range($"A1:{pColFinal}").Select
			With oExcel.Selection.Interior
				.Pattern = 1 'xlSolid
				.PatternColorIndex = -4105 'xlAutomatic
				.ThemeColor = 1 'xlThemeColorDark1
				.TintAndShade = -0.149998474074526
				.PatternTintAndShade = 0
			End With
			' Border indices 5 and 6 are the two diagonals, which are cleared. Indices 7–12 are
			' the outer edges and inside lines, which are drawn thin.
			oExcel.Selection.Borders(5).LineStyle = -4142 'xlNone
			oExcel.Selection.Borders(6).LineStyle = -4142 'xlNone
			With oExcel.Selection.Borders(7)
				.LineStyle = 1 'xlContinuous
				.ColorIndex = 0
				.TintAndShade = 0
				.Weight = 2 '2 = xlThin
			End With
			With oExcel.Selection.Borders(8)
				.LineStyle = 1 'xlContinuous
				.ColorIndex = 0
				.TintAndShade = 0
				.Weight = 2 '2 = xlThin
			End With
			With oExcel.Selection.Borders(9)
				.LineStyle = 1 'xlContinuous
				.ColorIndex = 0
				.TintAndShade = 0
				.Weight = 2 '2 = xlThin
			End With
			With oExcel.Selection.Borders(10)
				.LineStyle = 1 'xlContinuous
				.ColorIndex = 0
				.TintAndShade = 0
				.Weight = 2 '2 = xlThin
			End With
			With oExcel.Selection.Borders(11)
				.LineStyle = 1 'xlContinuous
				.ColorIndex = 0
				.TintAndShade = 0
				.Weight = 2 '2 = xlThin
			End With
			With oExcel.Selection.Borders(12)
				.LineStyle = 1 'xlContinuous
				.ColorIndex = 0
				.TintAndShade = 0
				.Weight = 2 '2 = xlThin
			End With
			' Splitting at row 1 before freezing keeps the header row visible while scrolling.
			With oExcel.ActiveWindow
				.SplitColumn = 0
				.SplitRow = 1
			End With
			oExcel.ActiveWindow.FreezePanes = True
			oExcel.Rows("1:1").Select
			oExcel.Selection.AutoFilter
			' These column blocks are shaded from row 2 down to pLinhaFim, matching the header
			' fill.
			oSheet.Range($"R2:U{pLinhaFim}").Select
			With oExcel.Selection.Interior
				.Pattern = 1 'xlSolid
				.PatternColorIndex = -4105 'xlAutomatic
				.ThemeColor = 1 'xlThemeColorDark1
				.TintAndShade = -0.149998474074526
				.PatternTintAndShade = 0
			End With
			oSheet.Range($"AF2:AG{pLinhaFim}").Select
			With oExcel.Selection.Interior
				.Pattern = 1 'xlSolid
				.PatternColorIndex = -4105 'xlAutomatic
				.ThemeColor = 1 'xlThemeColorDark1
				.TintAndShade = -0.149998474074526
				.PatternTintAndShade = 0
			End With
			oSheet.Range($"AJ2:AK{pLinhaFim}").Select
			With oExcel.Selection.Interior
				.Pattern = 1 'xlSolid
				.PatternColorIndex = -4105 'xlAutomatic
				.ThemeColor = 1 'xlThemeColorDark1
				.TintAndShade = -0.149998474074526
				.PatternTintAndShade = 0
			End With
			oSheet.Range($"AN2:AO{pLinhaFim}").Select
			With oExcel.Selection.Interior
				.Pattern = 1 'xlSolid
				.PatternColorIndex = -4105 'xlAutomatic
				.ThemeColor = 1 'xlThemeColorDark1
				.TintAndShade = -0.149998474074526
				.PatternTintAndShade = 0
			End With
			' Columns C, G and K show whole numbers, and column L is stored as text.
			oSheet.Range($"C2:C{pLinhaFim}").Select
			oExcel.Selection.NumberFormat = "0"
			oSheet.Range($"G2:G{pLinhaFim}").Select
			oExcel.Selection.NumberFormat = "0"
			oSheet.Range($"K2:K{pLinhaFim}").Select
			oExcel.Selection.NumberFormat = "0"
			oSheet.Range($"L2:L{pLinhaFim}").Select
			oExcel.Selection.NumberFormat = "@"
			' Autofit runs after all formatting, so column widths reflect the final display.
			' Selecting A1 leaves the view at the top.
			oSheet.Cells.Select
			oSheet.Cells.EntireColumn.AutoFit()
			oSheet.Range("A1").Select

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "AVISO - FormataDocXLS")
		End Try
	End Sub
	
End Class
