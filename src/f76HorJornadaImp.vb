' Prints a report of a company's schedules through a report manager object, either for all of them
' or for a single schedule code, depending on the first option button. Form_Load centres the form,
' configures the toolbar and prepares the report manager; the toolbar's print button then calls
' sImprime, which logs on, builds the selection and runs the report.
#Region " IMPORTS "

Imports VB = Microsoft.VisualBasic

#End Region

Friend Class f76HorJornadaImp

#Region " CÓDIGO "

    ''' <summary>
    ''' Form_Load replaces this instance, so the preview settings applied there belong to the object
    ''' that sImprime later uses.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ' -----------------------------------------------------------------------------------
    '   PROCEDIMENTO PARA REALIZAR A IMPRESSAO
    ' -----------------------------------------------------------------------------------

    ' sImprime
    Private Sub sImprime()

        Dim vErro As Short

        On Error GoTo Erro

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass 'Ampulheta

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' Option 0 selects every schedule of the company; any other choice adds a filter on the
        ' single code held in L_LIB.P_horCodHorario.
        If optOpc(0).Value = True Then
            Report1.SelectionFormula = "{RGL_HORARIO.CodEmpresa} = '" & P_EmpHorar & "'"
        Else
            Report1.SelectionFormula = "{RGL_HORARIO.CodEmpresa} = '" & P_EmpHorar & "' and " & _
                                       "{RGL_HORARIO.CodHorario} = '" & L_LIB.P_horCodHorario & "'"
        End If

        ' Single quotes are doubled so the name cannot end the formula literal early: A'B becomes
        ' 'A''B'.
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)

        Report1.ReportFileName = CR_f76MontaNomeExterno("raHrdi", False, 0)

        ' A failed run reports the manager's own error code and message, not a runtime error.
        If Not Report1.Action(1) Then
            vErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If

Sair:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

Erro:
        vErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        ' Resuming at Sair restores the default pointer even after a runtime error.
        Resume Sair

    End Sub

    ' -----------------------------------------------------------------------------------
    '   ROTINA PARA TRATAR OS BOTOES DA TOOLBAR
    ' -----------------------------------------------------------------------------------

    ' CRTBAR1_Clicado
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        Dim vErro As Short

        On Error GoTo Erro

        ' Keys other than SAI and IMPRIME are ignored.
        Select Case Button.Key
            Case "SAI" : VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME" : sImprime()
        End Select

        Exit Sub
Erro:
        vErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
        Exit Sub

    End Sub

#End Region

#Region " FORM EVENTS "

    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)
        Call CR_s76CenterForm(Me)

        'Definindo o tipo de botao a ser usado
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, "Jornadas do Horário")

    End Sub

#End Region

End Class
