' Loads the schedules in oCadHor for P_EmpHorar and copies them into a new list, reporting any
' error through CR_s77ExibeMsg.
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports Microsoft.Win32

Imports CR77Lib
Imports CRCal77Unv

Partial Friend Class F77RelOcorrencias
    Inherits VBLibrary.VB6Form
	
	Private Function fListaHorarios() As List(Of o77Horario)
		On Error GoTo Trata_Erro
		Dim oHor As New o77Horario
		Dim oLista As New List(Of o77Horario)
		oCadHor.Carrega(P_EmpHorar, "", "")
		If Not oCadHor Is Nothing Then
			For Each oHor In oCadHor.Horarios
				oLista.Add(oHor)
			Next
		End If
		fListaHorarios = oLista
Trata_Sair: 
		Exit Function
' An error before the return value is assigned makes the function return Nothing rather than an
' empty list.
Trata_Erro: 
		CR_s77ExibeMsg(Err, "Busca Jornada Selecionada. - ")
		Resume Trata_Sair
	End Function
End Class
