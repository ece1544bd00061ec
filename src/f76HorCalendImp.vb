''' <summary>
''' Prints the schedule-calendar report through a report manager object. Form_Load creates that
''' object and sets its preview, and the toolbar's IMPRIME button runs sImprime while SAI closes the
''' form. sImprime always filters by company; when option 1 is chosen it also filters by group and
''' by the start and end dates typed on the f76HorarioCalendario form.
''' </summary>
Friend Class f76HorCalendImp
    Inherits VBLibrary.VB6Form
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
Private Sub sImprime()

Dim DataIni, DataFin
Dim StringSelecao As String

On Error GoTo Erro_Impressao
    ' The dates come as text from the other form; if Year, Month or Day cannot read them, the
    ' error handler takes over.
    DataIni = f76HorarioCalendario.txeDataInicio.FormattedText
    DataFin = f76HorarioCalendario.txeDataFinal.FormattedText
    StringSelecao = ""
    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

    Call Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

    ' Single quotes are doubled so a value containing a quote cannot end the formula's string
    ' literal early.
    StringSelecao = "{RGL_GRUPO_HORARIO.CodEmpresa} = '" & Replace(P_EmpHorar, "'", "''") & "'"
    
    If optOpc.Item(1).Value Then
        
        StringSelecao = StringSelecao & " AND {RGL_GRUPO_HORARIO.CodGrupo} = '" & Replace(P_horCodGrupo, "'", "''") & "'"
        ' For example, a start of March 5, 2024 becomes Date(2024,3,5), so the range does not
        ' depend on how the date text is formatted.
        StringSelecao = StringSelecao & " AND {RGL_HORARIO_CALENDARIO.Dia} in Date(" & Year(DataIni) & "," & Month(DataIni) & "," & Microsoft.VisualBasic.DateAndTime.Day(DataIni) & ") to  Date(" & Year(DataFin) & "," & Month(DataFin) & "," & Microsoft.VisualBasic.DateAndTime.Day(DataFin) & ")"
            
    End If
    
    Report1.SelectionFormula = StringSelecao
    Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
    
    Report1.ReportFileName = CR_f76MontaNomeExterno("raHrcl", False, 0)
        
    ' A False result means the report failed, and the manager's own error code and message are
    ' shown.
    If Not Report1.Action(1) Then
        Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
    End If

' The normal path and the error path both reach this label, so the hourglass cursor is always
' reset.
Sair_Impressao:
    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    Exit Sub
    
Erro_Impressao:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
    Resume Sair_Impressao

End Sub

Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
Dim sTecla As String

On Error GoTo Erro_Botoes
    sTecla = Button.Key
    
    Select Case sTecla
        Case "SAI"
             VBLibrary.VB6Methods.Unload6(Me)
        
        Case "IMPRIME"
             Call sImprime
    End Select
    
    Exit Sub
    
Erro_Botoes:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

End Sub

Private Sub Form_Load() Handles MyBase.Load
    Call setaHelpContextID(Me)
    Call CR_s76CenterForm(Me)
    CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
    CRTBAR1.CR_SetBarra("0000001")
    ' This replaces the instance made at the field declaration, so each load starts with a fresh
    ' report manager.
    Report1 = New CRRelMgr80.CRGerenciadorRelatorios
    Call CR_s77SetRPreviewDim(Report1, "Calendário")
End Sub

Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    
End Sub

End Class
