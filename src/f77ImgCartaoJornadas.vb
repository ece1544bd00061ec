' Lists a schedule's workdays day by day in a modal form. Exibe passes the schedule on, which
' opens a data connection, fetches each day's workday over the whole cycle, adds one aligned line
' per day with week separators, then shows the form.
Imports VBLibrary

Partial Friend Class f77ImgCartaoJornadas
	Inherits VB6Form
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		Me.ObjectIsInitializing = False
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		' Centres the form on the screen.
		Me.Top = (VisualBasic6_Support.Screen6.Height - Me.Height) / 2
		Me.Left = (VisualBasic6_Support.Screen6.Width - Me.Width) / 2
	End Sub
	
	Public Sub Exibe(ByRef pHorario As o77Horario)
		Call sExibeFrameJornadas(pHorario)
	End Sub
	
	Private Sub sExibeFrameJornadas(ByRef pH As o77Horario)
		Dim wHO As New o77CadHorario
		Dim wHOJ As o77HorarioJornada
		Dim wDiasSemana As New Collection
		Dim wDSNome As String
		Dim wDSJ As String
		Dim wI, wD As Short
		Dim wDiaInicial, wDiaFinal As Short
		wDSNome = ""
		wDSJ = ""
		Me.Caption = "Jornadas do Horário: [" & pH.CodHorario & "]"
		Me.List3.Clear()
		wHO.BDClasse = CR77LibLogin.HSIS.BDClasse
        Call CR77LibLogin.SetaConexao(wHO.BDConexao)
		
		wD = 1
		wDiaInicial = (pH.DiaSemanaInicioCiclo)
		' Last day index of the cycle; TipoCiclo 2 gives days 0 to 13, and a negative result is
		' raised to 0 so one day is still listed.
		wDiaFinal = (pH.TipoCiclo * 7) - 1
		If wDiaFinal < 0 Then wDiaFinal = 0
		For wI = 0 To wDiaFinal
			wHOJ = wHO.GetJornadaDia(pH.CodEmpHorario, pH.CodHorario, wD, wDiaInicial)

            ' A zero Ciclo leaves the workday part of the line empty.
            If wHOJ.Ciclo <> 0 Then
                wDSJ = " - " & wHOJ.GetDescricaoJornada() & " (" & If(wHOJ.Folga = 0, "Útil", "Repouso") & ")"
            Else
                wDSJ = ""
            End If

            wDSNome = L_LIB.L_fGetDiaSemana(wDiaInicial)
            ' Pads the day name to 13 characters so the closing brackets line up.
            Me.List3.AddItem((wD & "-" & wDiaInicial & " - [" & wDSNome & VB6Methods.String6(13 - VB6Methods.Len6(wDSNome), " ") & "]" & wDSJ), -1)
			wDiaInicial = wDiaInicial + 1
			' After day 7 the weekday wraps to 1, a separator line is added and the week number wD
			' goes up.
			If wDiaInicial > 7 Then
				List3.AddItem(("---------------------------------------------------------"), -1)
				wDiaInicial = 1
				wD = wD + 1
			End If
		Next 
		
		wHO = Nothing
		wHOJ = Nothing
		
		Me.Show(1, Nothing)
	End Sub
End Class
