' Builds a per-day work and day-off listing for a chosen competence month and opens it as a
' report. Form_Load fills the location and job lists and starts the registration selector, the
' check boxes reload those lists, and opening tab 2 loads the matching collaborators. When the
' toolbar's IMPRIME button is pressed, sImprime counts the matching people, clears this
' workstation's rows in CPA_REL_JORNADA_TRAB, walks each person day by day through their schedule
' cycle inserting one row per day, and then opens the report filtered to this workstation.
' lCodPessoa, set by the registration selector, narrows every query to a single person when it is
' not 0.
Option Strict Off
Option Explicit On

Friend Class F77RelJornadaTrab
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Person code returned by the registration selector; 0 means no single-person filter. It is
    ''' written by CRMATR1_Resposta and read by sImprime and SSTab_Click.
    ''' </summary>
    Private lCodPessoa As Integer

    ''' <summary>
    ''' Holds the privilege value read in Form_Load.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' Supplies the last cycle and cycle start date per person in sImprime; Form_Load must set its
    ''' connection first.
    ''' </summary>
    Private oCPonto As New o77CartaoPonto
    Private oLot As New o76Lotacao
    Private oCargo As New o76CadCargos
    ''' <summary>
    ''' Shared by fBuscaJornada, which loads the schedule, and sImprime, which asks it for the
    ''' jornada of each day; Form_Load sets its connection.
    ''' </summary>
    Private oCadHor As New o77CadHorario
    ''' <summary>
    ''' Fallback source of the cycle start when oCPonto finds none; its connection is only set at
    ''' the end of Form_Load.
    ''' </summary>
    Private oCadIniCiclo As New o77CadIniCiclo
    Private oIniCiclo As New o77IniCiclo

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    ''' <summary>
    ''' Reloads the job list. Habilitado is 0 when the box is checked and 1 when it is not, and any
    ''' previous selections are lost because the list is cleared.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click
        With oCargo
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = crEnumOrdemCargo.cr1CodCargo
            .Habilitado = CShort(If(Check1.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1))
            .MontaSet()

            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                ' The code is padded or cut to 8 characters before " - " so that sImprime can
                ' recover it with Left(…, 8) and Trim. For example, code 12 becomes "12      -
                ' Name".
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
                .LeProximo()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Reloads the location list with LotAtiva 0 when checked and 1 otherwise; Form_Load starts
    ''' with 1. Codes are padded to 17 characters, matching the Left(…, 17) used when building the
    ''' filters.
    ''' </summary>
    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
        With oLot
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            .LotAtiva = CShort(If(chkDesabilitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1))
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)

            lstLotacao.Clear()
            Do While oLot.Retorno = 0
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Clears every location selection. Because filters are only added when some but not all items
    ''' are selected, selecting none has the same effect on the queries as selecting all.
    ''' </summary>
    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim i As Short

        ' The list is hidden during the loop so it is not redrawn once per item.
        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = False
        Next
        lstLotacao.Visible = True
    End Sub

    ''' <summary>
    ''' Selects every location, which removes the location filter from the report and collaborator
    ''' queries.
    ''' </summary>
    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim i As Short

        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = True
        Next
        lstLotacao.Visible = True
    End Sub

    ''' <summary>
    ''' Selects every job, which removes the job filter from the queries.
    ''' </summary>
    Private Sub Command1_Click() Handles Command1.Click
        Dim i As Short

        LstCargo.Visible = False
        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = True
        Next
        LstCargo.Visible = True
    End Sub

    ''' <summary>
    ''' Clears every job selection; with nothing selected no job filter is applied.
    ''' </summary>
    Private Sub Command2_Click() Handles Command2.Click
        Dim i As Short

        LstCargo.Visible = False
        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = False
        Next
        LstCargo.Visible = True
    End Sub

    ''' <summary>
    ''' Selects every collaborator, which removes the collaborator filter from the report queries.
    ''' </summary>
    Private Sub Command3_Click() Handles Command3.Click
        Dim i As Short

        lstColab.Visible = False
        For i = 0 To lstColab.ListCount - 1
            lstColab.Selected(i) = True
        Next
        lstColab.Visible = True
    End Sub

    ''' <summary>
    ''' Clears every collaborator selection; with nothing selected no collaborator filter is
    ''' applied.
    ''' </summary>
    Private Sub Command4_Click() Handles Command4.Click
        Dim i As Short

        lstColab.Visible = False
        For i = 0 To lstColab.ListCount - 1
            lstColab.Selected(i) = False
        Next
        lstColab.Visible = True
    End Sub
    ''' <summary>
    ''' Forwards selector errors to the shared error display, using style 16 and the selector's
    ''' title.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        'UPGRADE_WARNING: Couldn't resolve default property of object CR77Lib.oErr.CR_ExibeErros(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' A successful selection stores the chosen person code; a cancelled or failed one resets it to
    ''' 0, so the report covers everyone again.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        On Error GoTo L1

        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
        Else
            lCodPessoa = 0
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
L0:
        Exit Sub
L1:
        ' vIgnore resumes at the statement after the failure; any other answer leaves through L0.
        Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, vbOKOnly, "Sub: CRMATR1_Resposta")
            Case vbIgnore
                Resume Next
        End Select
        Resume L0
    End Sub

    ''' <summary>
    ''' Button errors are swallowed here; sImprime has its own handler that reports and cleans up.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub

    ''' <summary>
    ''' The order matters: the report objects get their connections before any print can run, and
    ''' the lists are filled before the selector starts. If the selector cannot start, the form is
    ''' unloaded and the remaining setup is skipped.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        Me.sUsrPrivInd = L_LIB.A_Priv.RELAUSEN

        Me.Top = 50
        Me.Left = 50

        ' Starts with the second break option and the first tab; sImprime passes the chosen option
        ' index to the report.
        optQbr(1).Value = True
        SSTab.Tab = 0

        ''****** Objetos neste form que tbm são utilizados em outros forms *******
        With oCPonto
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        '''***************************************************************
        With CRLibMatric.MATRIC
            ' Configures the shared registration selector for active last situation with selection
            ' allowed, before CR_fStartMATRIC binds it to CRMATR1.
            .Candidato = 0
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crNone
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crNone
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crAtiva
            .PermiteSelecao = True
        End With

        With oLot
            CR77LibLogin.SetaConexao(.BD)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            Do While oLot.Retorno = 0
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

        ' Fills the job list with Habilitado 0, the same value Check1_Click uses when its box is
        ' checked.
        With oCargo
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = crEnumOrdemCargo.cr1CodCargo
            .Habilitado = 0
            .MontaSet()

            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
                .LeProximo()
            Loop
        End With

        ' When the selector fails to start the form closes at once, and oCadIniCiclo below is left
        ' without a connection.
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then VBLibrary.VB6Methods.Unload6(Me) : Exit Sub

        With oCadIniCiclo
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub
    ''' <summary>
    ''' Generates the report data and shows the report. It validates the competence, builds a count
    ''' query and then a full query with the same filters, deletes this workstation's old rows,
    ''' computes each person's cycle week for every day of the period while inserting rows, and
    ''' finally opens the report with a selection formula limited to this workstation. Errors go to
    ''' L2, which shows the message and ends through L1 cleanup.
    ''' </summary>
    Private Sub sImprime()
        Dim iSelIndex As Short
        Dim lTotReg As Integer
        Dim lTotRegAux As Integer
        Dim vQtdeDias As Short

        On Error GoTo L2

        Dim oRsCadPessoa As ADODB.Recordset
        Dim sWhereFormulaRel As String = ""
        Dim sSelectCadPessoa As String = ""
        Dim oHorario As o77Horario
        Dim oCadHorario As o77CadHorario
        Dim oJornada As o77HorarioJornada
        Dim sCodigos As String = ""
        Dim sSubTitulo As String = ""
        Dim oPeriodo As New o77Periodo
        Dim sMsg As String = ""
        Dim iCompetencia As Integer
        Dim vDataInicio As Object = Nothing
        Dim vDataFim As Object = Nothing
        Dim vDataIniPto As String = ""
        Dim vCiclo As Short
        Dim vDiaSemana As Short
        Dim vDiaSemanaPto As Short
        Dim vDiaIniCiclo As Short
        Dim vFimCiclo As Short
        Dim vQtdeDiasCiclo As Short
        Dim vNroCiclo As Short
        Dim vDiaAux As Short
        Dim vAnoAux As Integer
        Dim vInc As Short
        Dim vCont As Single
        Dim iRegCont As Integer
        Dim vNroRegistro As Integer
        Dim vMes As Short
        Dim vAno As Integer
        Dim vDataAux As String = ""
        Dim vData, vDataWeekDay As Object
        Dim i, j, vTotDias, vQtd As Short

        ' An invalid competence shows message 535 and jumps to L1, so the progress bar is closed
        ' and the pointer restored without running any query.
        If CR77Lib.oLib.CR_fValidaCompetencia(mskCompetenciaIni.FormattedText) = CRLib80.crEnumValCompetencia.crVALInvalida Then
            CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            mskCompetenciaIni.SetFocus()
            GoTo L1
        End If

        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' The period comes from the competence and the configured closing day. vTotDias is the day
        ' difference, so the insert loop runs vTotDias + 1 times; a period from the 1st to the
        ' 30th gives 29 and 30 rows.
        Call oPeriodo.Monta(CInt(mskCompetenciaIni.Text), L_LIB.oRegParam.DiaFechamPonto)

        vDataInicio = oPeriodo.DataInicio
        vDataFim = oPeriodo.DataTermino
        vTotDias = CShort(VBLibrary.VB6VariantMethods.DateDiff6("d", vDataInicio, vDataFim, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))

        '*** Monta a seleção com Lotação, Colaborador e Cargo, se existente
        sSelectCadPessoa = "SELECT COUNT(pfiCodPessoa) AS T "
        sSelectCadPessoa = sSelectCadPessoa & " FROM PESSOA_FISICA, PESSOA_FUNC, CPA_PESSOA ,MATRICULA_EXTERNA, PESSOA_FIS_FUNC "
        sSelectCadPessoa = sSelectCadPessoa & " WHERE pfiCodPessoa=pfuCodPessoa"
        sSelectCadPessoa = sSelectCadPessoa & " AND pfiCodPessoa=mteCodPessoa"
        sSelectCadPessoa = sSelectCadPessoa & " AND pfiCodPessoa=pffCodPessoa"
        sSelectCadPessoa = sSelectCadPessoa & " AND pfiCodPessoa=CodPessoa"
        ' Limits the query to people whose contract began by the period end, whose last situation
        ' is not '3', with VIP=0 and the current company.
        sSelectCadPessoa = sSelectCadPessoa & " AND pfuDtInicioContrato <= " & CR77Lib.oLib.CR_fFormatData(CStr(vDataFim), CR77LibLogin.HSIS.BDClasse)
        sSelectCadPessoa = sSelectCadPessoa & " AND mteUltSituacao <> '3'"
        sSelectCadPessoa = sSelectCadPessoa & " AND VIP=0"
        sSelectCadPessoa = sSelectCadPessoa & " AND mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
        ' A person chosen in the selector narrows the count to that one code.
        If lCodPessoa <> 0 Then
            sSelectCadPessoa = sSelectCadPessoa & " And CodPessoa = " & lCodPessoa
        End If

        sCodigos = ""
        ' A list adds an IN filter only when it has some but not all items selected. With 3 of 10
        ' selected the filter lists those 3; with 0 or 10 no filter is added.
        If (lstLotacao.SelCount > 0) And (lstLotacao.ListCount <> lstLotacao.SelCount) Then
            For iSelIndex = 0 To lstLotacao.ListCount - 1
                ' The code is taken from the first 17 characters of the entry, with embedded
                ' quotes doubled for the SQL literal.
                If lstLotacao.Selected(iSelIndex) Then sCodigos = sCodigos & " '" & Replace(Trim(Strings.Left(lstLotacao.List(iSelIndex), 17)), "'", "''") & "',"
            Next
            ' Drops the trailing comma left by the loop.
            sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
            sSelectCadPessoa = sSelectCadPessoa & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sCodigos & ")"
        End If

        'cargo
        sCodigos = ""
        If (LstCargo.SelCount > 0) And (LstCargo.ListCount <> LstCargo.SelCount) Then
            For iSelIndex = 0 To LstCargo.ListCount - 1
                If LstCargo.Selected(iSelIndex) Then sCodigos = sCodigos & "'" & Replace(Trim(Strings.Left(LstCargo.List(iSelIndex), 8)), "'", "''") & "',"
            Next
            sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
            sSelectCadPessoa = sSelectCadPessoa & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sCodigos & ")"
        End If

        'Colaborador
        sCodigos = ""
        If (lstColab.SelCount > 0) And (lstColab.ListCount <> lstColab.SelCount) Then
            For iSelIndex = 0 To lstColab.ListCount - 1
                ' The person code is the last 8 characters of the entry, because SSTab_Click
                ' appends CodPessoa after a name padded to 100. For code 345 that gives "
                ' 345", which Trim turns into 345.
                If lstColab.Selected(iSelIndex) Then sCodigos = sCodigos & "'" & Replace(Trim(Strings.Right(lstColab.List(iSelIndex), 8)), "'", "''") & "',"
            Next
            sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
            sSelectCadPessoa = sSelectCadPessoa & " AND CPA_PESSOA.CodPessoa IN (" & sCodigos & ")"
        End If
        'Executa a Consulta
        oRsCadPessoa = CR77LibLogin.HSIS.BDConexao.Execute(sSelectCadPessoa, , 0)

        If Not oRsCadPessoa.EOF Then
            lTotReg = oRsCadPessoa.Fields("t").Value

            If lTotReg <> 0 Then
                sSelectCadPessoa = "SELECT * "
                sSelectCadPessoa = sSelectCadPessoa & " FROM PESSOA_FISICA, PESSOA_FUNC, CPA_PESSOA ,MATRICULA_EXTERNA, PESSOA_FIS_FUNC "
                sSelectCadPessoa = sSelectCadPessoa & " WHERE pfiCodPessoa=pfuCodPessoa"
                sSelectCadPessoa = sSelectCadPessoa & " AND pfiCodPessoa=mteCodPessoa"
                sSelectCadPessoa = sSelectCadPessoa & " AND pfiCodPessoa=pffCodPessoa"
                sSelectCadPessoa = sSelectCadPessoa & " AND pfiCodPessoa=CodPessoa"
                sSelectCadPessoa = sSelectCadPessoa & " AND pfuDtInicioContrato <= " & CR77Lib.oLib.CR_fFormatData(CStr(vDataFim), CR77LibLogin.HSIS.BDClasse)
                sSelectCadPessoa = sSelectCadPessoa & " AND mteUltSituacao <> '3'"
                sSelectCadPessoa = sSelectCadPessoa & " AND VIP=0"
                sSelectCadPessoa = sSelectCadPessoa & " AND mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
                If lCodPessoa <> 0 Then
                    sSelectCadPessoa = sSelectCadPessoa & " and CodPessoa = " & lCodPessoa
                End If

                'Lotação
                sCodigos = ""
                If (lstLotacao.SelCount > 0) And (lstLotacao.ListCount <> lstLotacao.SelCount) Then
                    For iSelIndex = 0 To lstLotacao.ListCount - 1
                        If lstLotacao.Selected(iSelIndex) Then sCodigos = sCodigos & "'" & Replace(Trim(Strings.Left(lstLotacao.List(iSelIndex), 17)), "'", "''") & "',"
                    Next
                    sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
                    sSelectCadPessoa = sSelectCadPessoa & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sCodigos & ")"
                End If

                'cargo
                sCodigos = ""
                If (LstCargo.SelCount > 0) And (LstCargo.ListCount <> LstCargo.SelCount) Then
                    For iSelIndex = 0 To LstCargo.ListCount - 1
                        If LstCargo.Selected(iSelIndex) Then sCodigos = sCodigos & "'" & Replace(Trim(Strings.Left(LstCargo.List(iSelIndex), 8)), "'", "''") & "',"
                    Next
                    sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
                    sSelectCadPessoa = sSelectCadPessoa & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sCodigos & ")"
                End If

                'Colaborador
                sCodigos = ""
                If (lstColab.SelCount > 0) And (lstColab.ListCount <> lstColab.SelCount) Then
                    For iSelIndex = 0 To lstColab.ListCount - 1
                        If lstColab.Selected(iSelIndex) Then sCodigos = sCodigos & "'" & Replace(Trim(Strings.Right(lstColab.List(iSelIndex), 8)), "'", "''") & "',"
                    Next
                    sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
                    sSelectCadPessoa = sSelectCadPessoa & " AND CPA_PESSOA.CodPessoa IN (" & sCodigos & ")"
                End If

                'Executa a Consulta
                oRsCadPessoa = CR77LibLogin.HSIS.BDConexao.Execute(sSelectCadPessoa, , 0)

                ' Removes the rows this workstation left from an earlier run. The selection
                ' formula later filters on the same NroEstacao, so other workstations' rows are
                ' not touched.
                CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_REL_JORNADA_TRAB where nroestacao=" & CR77LibLogin.HSIS.NroEstacao)

                iRegCont = 0
                ' Each person advances the bar by 100/lTotReg percent. With 4 people the bar shows
                ' 25, 50, 75 and 100.
                vCont = 100 / lTotReg
                vNroRegistro = 0
                With CR77Lib.oProgresso
                    .CR_iPermiteInterromper = False
                    .CR_iTituloJanela = "Gerando Informações"
                    .CR_iTituloProcesso = "Ficha de Jornadas"
                    ' Derives the previous competence (yyyymm) for the cycle lookup. Month 01 goes
                    ' to 0, which becomes 12 of the prior year, and Format6 keeps two digits.
                    iCompetencia = mskCompetenciaIni.Text
                    vMes = Strings.Right(CStr(iCompetencia), 2)
                    vAno = Strings.Left(CStr(iCompetencia), 4)
                    vMes = vMes - 1
                    If vMes = 0 Then
                        vMes = 12
                        vAno = vAno - 1
                    End If
                    iCompetencia = vAno & VBLibrary.VB6Methods.Format6(vMes, "0#", 0, 0)
                    Do While Not oRsCadPessoa.EOF
                        vNroRegistro = vNroRegistro + 1
                        CR77Lib.oProgresso.CR_SetProgresso("Gerando Registros", CShort(vNroRegistro * vCont))

                        'Busca Data Inicio Ciclo
                        If oCPonto.BuscaUltimoCicloAux(oRsCadPessoa.Fields("CodPessoa").Value, iCompetencia, vCiclo, vDataIniPto) = -1 Then vCiclo = -1

                        ' Fallback: takes the cycle of the first entry in the cycle start registry
                        ' for the person's schedule and starts counting at the period start. If
                        ' there are no entries, the person is skipped through L0.
                        If vCiclo = -1 Then
                            With oCadIniCiclo
                                .Carrega(CR77Lib.P_EmpHorar, CStr(oRsCadPessoa.Fields("pffCodHorario").Value), iCompetencia)
                                If .InicCiclos Is Nothing Then
                                    GoTo L0
                                End If
                                oIniCiclo = oCadIniCiclo(1)
                                vCiclo = oIniCiclo.Ciclo
                                vDataIniPto = oPeriodo.DataInicio
                            End With
                        End If

                        ' Weekday6 with 1 counts Sunday as 1, so 7 is Saturday in the rollover
                        ' checks below.
                        vDiaSemanaPto = VBLibrary.VB6Support.Weekday6(CDate(vDataIniPto), 1)

                        '***Recupera o Horario e Jornada/Dia
                        oHorario = fBuscaJornada(CStr(oRsCadPessoa.Fields("pffCodHorario").Value))
                        ' Only people with a schedule whose TipoCiclo is nonzero get rows; the
                        ' others produce nothing in the report table.
                        If Not oHorario Is Nothing AndAlso oHorario.TipoCiclo <> 0 Then
                            ' vDiaAux is the current week of the cycle, starting at the found
                            ' cycle. When the cycle starts after Sunday, one extra week index is
                            ' allowed and the reset day is the weekday before the start. For
                            ' example, a start on weekday 3 gives TipoCiclo + 1 weeks with reset
                            ' on weekday 2.
                            vQtdeDiasCiclo = oHorario.TipoCiclo
                            vFimCiclo = oHorario.TipoCiclo * 7
                            vDiaIniCiclo = oHorario.DiaSemanaInicioCiclo
                            vDiaAux = vCiclo
                            If vDiaIniCiclo > 1 Then
                                vQtdeDiasCiclo = vQtdeDiasCiclo + 1
                                vDiaSemana = vDiaIniCiclo - 1
                            Else
                                vDiaSemana = vFimCiclo
                            End If

                            vDataAux = oPeriodo.DataInicio
                            ' Steps day by day from the cycle start date up to the period start,
                            ' applying the same rollover rule as the insert loop, so that vDiaAux
                            ' is correct on the first reported day. When the fallback set the
                            ' start to the period start, the loop does not run.
                            Do While vDataIniPto <> vDataAux
                                'Rotina copiada de F77Pto, para que sempre inicie no dia da semana informado no horario e
                                'nao pela data escolhida pelo usuario para imprimir a ficha
                                vDiaSemanaPto = VBLibrary.VB6Support.Weekday6(CDate(vDataIniPto), 1)
                                ' When the last week index is reached on the reset weekday, the
                                ' index returns to 1. Otherwise every Saturday advances it,
                                ' wrapping past vQtdeDiasCiclo to 1; with 2 weeks, index 2 on a
                                ' Saturday becomes 1.
                                If (vDiaAux = vQtdeDiasCiclo) And (vDiaSemanaPto = vDiaSemana) Then
                                    vDiaAux = 1
                                Else
                                    If vDiaSemanaPto = 7 Then
                                        vDiaAux = vDiaAux + 1
                                        If (vDiaAux > vQtdeDiasCiclo) Then vDiaAux = 1
                                    End If
                                End If
                                vDataIniPto = VBLibrary.VB6VariantMethods.DateAdd6("d", CDbl(1), vDataIniPto)
                            Loop

                            ' Writes one row per day of the period. Indice is the 1-based day
                            ' position, Trab is the Folga flag of that day's jornada, and
                            ' Competencia is the typed month, not the previous one used for the
                            ' lookup.
                            For vQtd = 1 To vTotDias + 1
                                vDiaSemanaPto = VBLibrary.VB6Support.Weekday6(CDate(vDataIniPto), 1)
                                ' The jornada is chosen by schedule, cycle week and weekday, so
                                ' the same weekday can differ between weeks of the cycle.
                                oJornada = oCadHor.GetJornadaDia(oHorario.CodEmpHorario, oHorario.CodHorario, vDiaAux, vDiaSemanaPto)


                                sSelectCadPessoa = "INSERT INTO CPA_REL_JORNADA_TRAB (NroEstacao, CodPessoa, Competencia, Indice, Data, Trab)"
                                sSelectCadPessoa = sSelectCadPessoa & " VALUES "
                                sSelectCadPessoa = sSelectCadPessoa & "("
                                sSelectCadPessoa = sSelectCadPessoa & CR77LibLogin.HSIS.NroEstacao & ","
                                sSelectCadPessoa = sSelectCadPessoa & oRsCadPessoa.Fields("CodPessoa").Value & ","
                                sSelectCadPessoa = sSelectCadPessoa & mskCompetenciaIni.Text & ","
                                sSelectCadPessoa = sSelectCadPessoa & vQtd & ","
                                sSelectCadPessoa = sSelectCadPessoa & CR77Lib.oLib.CR_FormatData(vDataIniPto, CR77LibLogin.HSIS.BDClasse) & ","
                                sSelectCadPessoa = sSelectCadPessoa & oJornada.Folga
                                sSelectCadPessoa = sSelectCadPessoa & ")"

                                CR77LibLogin.HSIS.BDConexao.Execute(sSelectCadPessoa)
                                ' The rollover runs after the insert, so the updated week index
                                ' applies from the next day on.
                                If (vDiaAux = vQtdeDiasCiclo) And (vDiaSemanaPto = vDiaSemana) Then
                                    vDiaAux = 1
                                Else
                                    If vDiaSemanaPto = 7 Then
                                        vDiaAux = vDiaAux + 1
                                        If (vDiaAux > vQtdeDiasCiclo) Then vDiaAux = 1
                                    End If
                                End If
                                vDataIniPto = VBLibrary.VB6VariantMethods.DateAdd6("d", CDbl(1), vDataIniPto)
                            Next
                        End If

' Reached after a person's rows are written and also when the fallback finds no cycle start, so
' both paths move to the next record.
L0:
                        oRsCadPessoa.MoveNext()
                    Loop

                    '*** Monta a FORMULA para o Cristal (Where) ***
                    sWhereFormulaRel = ("{CPA_REL_JORNADA_TRAB.NroEstacao} = " & CR77LibLogin.HSIS.NroEstacao)
                    ' The formula limits the report to this workstation's rows and the current
                    ' company, to one person when one was chosen, and to the branch and location
                    ' restrictions returned for the user's restriction type.
                    sWhereFormulaRel = sWhereFormulaRel & " AND {MATRICULA_EXTERNA.mteCodEmpresa}='" & CR77LibLogin.HSIS.CodEmpresa & "'"
                    If lCodPessoa > 0 Then
                        sWhereFormulaRel = sWhereFormulaRel & " AND {CPA_REL_JORNADA_TRAB.CodPessoa} = " & lCodPessoa
                    End If

                    sWhereFormulaRel = sWhereFormulaRel & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.MTENROFILIAL}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)

                    Dim RptCriterio As New CRRelMgr80.CRGerenciadorRelatorios
                    CR77LibRelats.CR_s77SetRPreviewDim(RptCriterio, "Relatório Jornada de Trabalho")
                    Call RptCriterio.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                    RptCriterio.SelectionFormula = sWhereFormulaRel

                    ' j gets the index of the first selected break option and is passed to the
                    ' report as OptQbr; if none is selected it stays 0.
                    For iSelIndex = 0 To optQbr.Count - 1
                        If optQbr(iSelIndex).Value Then
                            j = iSelIndex
                            Exit For
                        End If
                    Next

                    ' The subtitle shows the formatted competence and the period bounds computed
                    ' from it.
                    sSubTitulo = "Competência " & mskCompetenciaIni.FormattedText & " (" & vDataInicio & " a " & vDataFim & ")"

                    RptCriterio.SetFormula("OptQbr = " & j, 0)
                    RptCriterio.SetFormula("TituloSub = '" & sSubTitulo & "'", 1)
                    ' Resolves the report file name through the shared naming routine.
                    RptCriterio.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoJornadaTrab.rpt", True, 0)

                    ' A false result from the MDI preview action is shown with the manager's own
                    ' error code and message.
                    If Not RptCriterio.Action(CRRelMgr80.crEnumActionRelatorio.cr1MDI) Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object CR77Lib.oErr.CR_ExibeErros(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        CR77Lib.oErr.CR_ExibeErros(RptCriterio.CodErro, RptCriterio.MsgErro, 16, "Impressão", 0)

                    End If
                End With
            End If
        End If

' Common exit for success, invalid competence and errors: it closes the progress window and
' restores the arrow pointer.
L1:
        CR77Lib.oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Any runtime error is shown under "sImprime" and then resumes at L1 so cleanup still runs.
L2:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
        Resume L1
    End Sub

    ''' <summary>
    ''' Only opening tab 2 loads collaborators. The list is cleared first, and nothing is loaded
    ''' while the competence is invalid, so earlier entries are discarded.
    ''' </summary>
    Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click
        Dim vVar, vVar1, voObjLote As Object
        Dim oCadRs As ADODB.Recordset
        Dim oHorCol As o77PessoaPto
        Dim sSelect, sCodigos As String
        Dim oHorario As o77Horario
        Dim oCadHorario As o77CadHorario


        oCadRs = Nothing

        sSelect = ""
        sCodigos = ""
        oHorCol = New o77PessoaPto

        If SSTab.Tab = 2 Then
            lstColab.Clear()
            If CR77Lib.oLib.CR_fValidaCompetencia(mskCompetenciaIni.FormattedText) = CRLib80.crEnumValCompetencia.crVALInvalida Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                mskCompetenciaIni.SetFocus()

                Exit Sub
            End If

            ' Uses the same location, job, company, situation and single-person filters as the
            ' report, but without the contract date and VIP conditions, and orders the result by
            ' name.
            sSelect = "select distinct codpessoa, mteNroMatrExterno, mteNomeExtenso from CPA_PESSOA, PESSOA_FUNC, PESSOA_FIS_FUNC, MATRICULA_EXTERNA"
            sSelect = sSelect & " Where CodPessoa = pfuCodPessoa"
            sSelect = sSelect & " and CodPessoa = pffCodPessoa"
            sSelect = sSelect & " and CodPessoa = mteCodPessoa"
            sSelect = sSelect & " and mteultsituacao <>'3'"
            sSelect = sSelect & " and mtecodempresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
            If lCodPessoa <> 0 Then
                sSelect = sSelect & " and CodPessoa = " & lCodPessoa
            End If

            'Lotação
            sCodigos = ""
            If (lstLotacao.SelCount > 0) And (lstLotacao.ListCount <> lstLotacao.SelCount) Then
                ' voObjLote is only a loop index over the list entries.
                For voObjLote = 0 To lstLotacao.ListCount - 1
                    If (lstLotacao.Selected(voObjLote)) Then
                        sCodigos = sCodigos & "'" & Replace(Trim(Strings.Left(lstLotacao.List(voObjLote), 17)), "'", "''") & "',"
                    End If
                Next
                sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
                sSelect = sSelect & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sCodigos & ")"
            End If
            'cargo
            sCodigos = ""
            If (LstCargo.SelCount > 0) And (LstCargo.ListCount <> LstCargo.SelCount) Then
                For voObjLote = 0 To LstCargo.ListCount - 1
                    If (LstCargo.Selected(voObjLote)) Then
                        sCodigos = sCodigos & "'" & Replace(Trim(Strings.Left(LstCargo.List(voObjLote), 8)), "'", "''") & "',"
                    End If
                Next
                sCodigos = Strings.Left(sCodigos, VBLibrary.VB6Methods.Len6(sCodigos) - 1)
                sSelect = sSelect & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sCodigos & ")"
            End If

            sSelect = sSelect & " order by mteNomeExtenso"

            oCadRs = CR77LibLogin.HSIS.BDConexao.Execute(sSelect, , 0)
            If Not oCadRs.EOF Then
                Do While Not oCadRs.EOF
                    ' Each entry is the registration number padded to 8, " - ", the name padded to
                    ' 100, and then CodPessoa. sImprime reads the code back from the last 8
                    ' characters.
                    lstColab.AddItem(Strings.Left(CStr(oCadRs.Fields("mteNroMatrExterno").Value & Space(8)), 8) & " - " & Strings.Left(CStr(oCadRs.Fields("mteNomeExtenso").Value & Space(100)), 100) & oCadRs.Fields("CodPessoa").Value, -1)
                    oCadRs.MoveNext()
                Loop
            Else
                ' With no match the list stays empty and a notice is shown.
                VBLibrary.VB6Methods.MsgBox6("Nenhum colaborador selecionado", MsgBoxStyle.Information, "AVISO")
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the schedules for the company and the given code, and returns the first one, or
    ''' Nothing when none are found. On error it shows a message and returns the unassigned local,
    ''' which is Nothing, so the caller skips the person.
    ''' </summary>
    Private Function fBuscaJornada(ByVal pCodHorario As String) As o77Horario
        On Error GoTo L1

        Dim oHorario As o77Horario

        With oCadHor
            Call .Carrega(CR77Lib.P_EmpHorar, pCodHorario, "")
            If Not .Horarios Is Nothing Then
                fBuscaJornada = New o77Horario
                fBuscaJornada = .Horarios(1)
            End If
        End With
        Exit Function

L0:
        fBuscaJornada = oHorario

        Exit Function
L1:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Busca Jornada Selecionada")
        Resume L0
    End Function
End Class
