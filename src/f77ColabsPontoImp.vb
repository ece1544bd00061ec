' Prints a report of people's records from MATRICULA_EXTERNA through a report manager. Printing
' builds a selection formula for the logged-in company and rows with mteCandidato equal to zero,
' can narrow it to the one person set through CodPessoa, and appends the access-restriction
' clause. It then picks one of three report files from the form's options and runs the report.
' CodPessoa must be set before the form loads, because Form_Load uses it to decide whether the
' single-person option is offered.
Partial Friend Class f77ColabsPontoImp

    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios
    Dim mVarCodPessoa As Integer

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        'This call is required by the Windows Form Designer.
        InitializeComponents()

    End Sub

    Property CodPessoa() As Integer
        Get
            CodPessoa = mVarCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mVarCodPessoa = Value
        End Set
    End Property
    'UPGRADE_WARNING: Event CRTBAR1.Clicado may fire when form is initialized. CROrdemDoEvento atributo deve ser definido para estabelecer a ordem nas quais esses eventos são acionados.
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        ' Any runtime error jumps to Err_Tratar, which shows the error and resumes at Err_Imprimir
        ' so the cursor is restored.
        On Error GoTo Err_Tratar
        Dim StrSQL As String = ""
        'UPGRADE_WARNING: Couldn't resolve default property of object Button. Clique aqui para obter mais informações.
        Select Case Button.Key
            Case "SAI"
                ' Exit Sub here skips the cursor reset at Err_Imprimir, which is not needed since
                ' the cursor was never changed.
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "IMPRIME"
                'Empresa
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                StrSQL = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' and {MATRICULA_EXTERNA.mteCandidato}=0"
                'Define a conexão nas tabelas
                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                If optOpc(1).Value = True Then
                    ' The code is appended unquoted as a number, so 57 gives " AND
                    ' {MATRICULA_EXTERNA.mteCodPessoa} = 57".
                    StrSQL = StrSQL & " AND {MATRICULA_EXTERNA.mteCodPessoa} = " & mVarCodPessoa
                End If

                'Aplicar Restrição de Acesso
                StrSQL = StrSQL & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.MTENROFILIAL}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)

                'Seleção final
                Report1.SelectionFormula = StrSQL
                ' Doubling single quotes keeps a company name containing an apostrophe from ending
                ' the formula's string literal early.
                Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 1)
                ' Option 2 wins over the checkbox, which only chooses between the plain and
                ' detailed files when option 2 is not selected.
                If optOpc(2).Value = True Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoPessoaPonto3.rpt", True, 0)
                ElseIf chkDetalhado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoPessoaPonto.rpt", True, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoPessoaPonto2.rpt", True, 0)
                End If
                ' If the run fails, the manager's own error code and message are shown, and then
                ' the code continues to Err_Imprimir.
                If Not Report1.Action(1) Then
                    Dim nRet As Short = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, MsgBoxStyle.Critical, "Impressão", 0)
                End If
        End Select
' The success path and the error path both arrive here, so the hourglass set before printing is
' always reset.
Err_Imprimir:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
Err_Tratar:
        Dim nRetErro As Short = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", 0)
        Resume Err_Imprimir
    End Sub
    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)
        CR77LibView.CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra(("0000001"))

        'Dimensiona gerenciadores de relatorio
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, (("Relação de Colaboradores")))
        ' A value of -1 or 0 means no person was given, so "all" is forced and the single-person
        ' filter can never be chosen.
        If mVarCodPessoa = -1 Or mVarCodPessoa = 0 Then
            optOpc(0).Value = True
            optOpc(1).Enabled = False
        Else
            optOpc(1).Value = True
            optOpc(1).Enabled = True
        End If

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub
End Class
