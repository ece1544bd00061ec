' Builds a selection of employees from branch, lotação, cargo and horário filter lists, then saves
' one oDPnte record per selected employee for a chosen day and start/end range. Form_Load fills
' the filter lists and sets the connections of the save objects. SSTab_Click turns the filter
' selections into SQL and fills lstColab. Each lstColab line ends with the CodPessoa, which
' sGravaDiaPonte reads back. The save fills the shared oDPnte once with dates, competences and
' hours, then changes only CodPessoa and HorasDebito for each employee before it validates,
' deletes and inserts.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Class F77DiaPonte
    Inherits VB6Form

    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Set by sGravaDiaPonte for each selected employee from the end of the lstColab line, and
    ''' reused by the later lookups for that employee.
    ''' </summary>
    Dim lCodPessoa As Integer
    Dim nroPrm As Short
    Dim sUsrPrivInd As String = ""
    Dim oLot As New o76Lotacao 'LOTAÇÃO
    Dim oCargo As New o76CadCargos 'CARGOS
    Dim oFilial As New o76Filial
    Dim fJornada As Boolean
    Dim oCadCPess As New o77CadPessoa
    Dim oHorar As New o76Horarios
    Dim oCadoDPnte As New o77CadDiaPonte
    ''' <summary>
    ''' One object shared by the whole save loop: the range fields are set once, and each employee
    ''' only overwrites CodPessoa and HorasDebito before it is validated and stored.
    ''' </summary>
    Dim oDPnte As New o77DiaPonte
    Dim oCadHor As New o77CadHorario

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opOrdem = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opOrdem_001, opOrdem_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Rebuilds the cargo list when the checkbox changes. Clearing the list drops any cargo
    ''' selections already made.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click
        With oCargo
            'CONEXAO
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' Checked (1) sends Habilitado 0, unchecked sends 9, the same value Form_Load uses for
            ' the first fill.
            .Habilitado = If(Check1.Value = 1, 0, 9)
            .MontaSet()
            LstCargo.Clear()
            While oCargo.Retorno = 0
                ' Codes are padded or cut to 8 characters so SSTab_Click can read the code back
                ' with VB.Left(item, 8).
                LstCargo.AddItem(VB.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            End While
        End With
    End Sub


    ''' <summary>
    ''' Rebuilds the horário list from oHorar with the same padding as Form_Load. Prior selections
    ''' are lost.
    ''' </summary>
    Private Sub Check2_Click() Handles Check2.Click
        With oHorar
            Call CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = P_EmpHorar
            .TotalSet = True
            .OrdemSet = 1
            .CodGrupo = ""
            ' Checked maps to Habilitado 0 and unchecked to 1, which is the value Form_Load starts
            ' with.
            .Habilitado = If(Check2.Value = 1, 0, 1)
            .MontaSet()
            lstHorario.Clear()
            While oHorar.Retorno = 0
                lstHorario.AddItem(VB.Left(.CodHorario & Space(8), 8) & " - " & .Descricao)
                .LeProximo()
            End While
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the lotação list. It sets no connection itself, so it relies on the SetaConexao
    ''' call that Form_Load made on oLot.
    ''' </summary>
    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
        With oLot
            ' Checked (1) sends LotAtiva 0 and unchecked sends 1, the Form_Load default. The
            ' 17-wide code padding matches what SSTab_Click reads back.
            .CodEmpresa = P_EmpLotac
            .TotalSet = True
            .LotAtiva = If(chkDesabilitadas.Value = 1, 0, 1)
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()

            While oLot.Retorno = 0
                lstLotacao.AddItem(VB.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            End While
        End With
    End Sub

    ''' <summary>
    ''' Clears every lotação selection. The list is hidden during the loop and shown again once the
    ''' loop finishes.
    ''' </summary>
    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim nCont As Short
        lstLotacao.Visible = False
        For nCont = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(nCont) = 0
        Next nCont
        lstLotacao.Visible = True

    End Sub

    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim nCont As Short
        lstLotacao.Visible = False
        For nCont = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(nCont) = 1
        Next nCont
        lstLotacao.Visible = True

    End Sub

    ''' <summary>
    ''' Selects every cargo. If all items end up selected, SSTab_Click adds no cargo filter, so the
    ''' result is the same as selecting none.
    ''' </summary>
    Private Sub Command1_Click() Handles Command1.Click
        Dim nCont As Short
        LstCargo.Visible = False
        For nCont = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(nCont) = 1
        Next nCont
        LstCargo.Visible = True
    End Sub

    Private Sub Command2_Click() Handles Command2.Click
        Dim nCont As Short
        LstCargo.Visible = False
        For nCont = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(nCont) = 0
        Next nCont
        LstCargo.Visible = True
    End Sub

    Private Sub Command3_Click() Handles Command3.Click
        Dim nCont As Short
        lstFilial.Visible = False
        For nCont = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(nCont) = 1
        Next nCont
        lstFilial.Visible = True

    End Sub

    Private Sub Command4_Click() Handles Command4.Click
        Dim nCont As Short
        lstFilial.Visible = False
        For nCont = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(nCont) = 0
        Next nCont
        lstFilial.Visible = True
    End Sub

    Private Sub Command5_Click() Handles Command5.Click
        Dim nCont As Short
        lstColab.Visible = False
        For nCont = 0 To lstColab.ListCount - 1
            lstColab.Selected(nCont) = 0
        Next nCont
        lstColab.Visible = True
    End Sub

    Private Sub Command6_Click() Handles Command6.Click
        Dim nCont As Short
        lstColab.Visible = False
        For nCont = 0 To lstColab.ListCount - 1
            lstColab.Selected(nCont) = 1
        Next nCont
        lstColab.Visible = True
    End Sub

    ''' <summary>
    ''' Sends the error to CR_ExibeErros with style 16 and a fixed title. The return value is only
    ''' stored in a local.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)
        Dim titulo As String = "Seleção de Matrícula"
        Dim pmCerr As Short
        pmCerr = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, titulo, Tipo)
    End Sub

    Private Sub Command7_Click() Handles Command7.Click
        Dim nCont As Short
        lstHorario.Visible = False
        For nCont = 0 To lstHorario.ListCount - 1
            lstHorario.Selected(nCont) = 0
        Next nCont
        lstHorario.Visible = True
    End Sub

    Private Sub Command8_Click() Handles Command8.Click
        Dim nCont As Short
        lstHorario.Visible = False
        For nCont = 0 To lstHorario.ListCount - 1
            lstHorario.Selected(nCont) = 1
        Next nCont
        lstHorario.Visible = True
    End Sub

    ''' <summary>
    ''' Toolbar dispatch: "SAI" unloads the form and "SALVA" runs the save. Any other key does
    ''' nothing, and errors here are ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "SALVA"
                Call sGravaDiaPonte()
        End Select

    End Sub

    ''' <summary>
    ''' Load order matters: the filter lists are filled before the user can open the employee tab,
    ''' and the three save objects get their connections last, before any save can run.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0001000")

        sUsrPrivInd = L_LIB.A_Priv.CadColab

        Me.Top = 50
        Me.Left = 50
        SSTab.Tab = 0

        ' Fills the branch list through HSIS.BDConexao directly, without one of the list objects.
        Call sListaFilial()

        ' First fill lists only lotações with LotAtiva 1. chkDesabilitadas changes this later.
        With oLot
            'CONEXAO
            Call CR77LibLogin.SetaConexao(.BD)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = P_EmpLotac
            .TotalSet = True
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()

            While oLot.Retorno = 0
                lstLotacao.AddItem(VB.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            End While
        End With

        ' The cargo list starts with Habilitado 9, which matches the unchecked state of Check1.
        With oCargo

            'CONEXAO
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            .Habilitado = 9
            .MontaSet()
            LstCargo.Clear()

            While oCargo.Retorno = 0
                LstCargo.AddItem(VB.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            End While
        End With

        ' The horário list starts with Habilitado 1, which matches the unchecked state of Check2.
        ' CodGrupo is left as is here, while Check2_Click clears it.
        With oHorar

            'CONEXAO
            Call CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = P_EmpHorar
            .TotalSet = True
            .OrdemSet = 1
            .Habilitado = 1
            .MontaSet()
            lstHorario.Clear()
            While oHorar.Retorno = 0
                lstHorario.AddItem(VB.Left(.CodHorario & Space(8), 8) & " - " & .Descricao)
                .LeProximo()
            End While
        End With

        ' sGravaDiaPonte uses oCadCPess, oCadoDPnte and oCadHor, so their class and connection
        ' must be set here before any save.
        oCadCPess.BDClasse = CR77LibLogin.HSIS.BDClasse
        Call CR77LibLogin.SetaConexao(oCadCPess.BDConexao)
        oCadoDPnte.BDClasse = CR77LibLogin.HSIS.BDClasse
        Call CR77LibLogin.SetaConexao(oCadoDPnte.BDConexao)
        oCadHor.BDClasse = CR77LibLogin.HSIS.BDClasse
        Call CR77LibLogin.SetaConexao(oCadHor.BDConexao)
    End Sub

    ''' <summary>
    ''' Fills lstFilial with the enabled branches of the logged-in company, or only those tied to
    ''' the user's profiles when restrictions apply.
    ''' </summary>
    Private Sub sListaFilial()
        On Error GoTo L1

        Dim sSQL As String

        sSQL = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        lstFilial.Clear()

        ' A user level above 0 together with a restriction type above 1 switches to the profile
        ' join. Otherwise every enabled branch of the company is listed.
        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao() > 1 Then
            sSQL = sSQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSQL = sSQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSQL = sSQL & " AND F.filNroFilial = PF.NroFilial"
            ' Single quotes in the company code and user name are doubled before being inserted
            ' into the SQL literals.
            sSQL = sSQL & " AND F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            sSQL = sSQL + " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSQL = sSQL & " AND PF.CodPerfil IN "
            sSQL = sSQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSQL = sSQL & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
        Else

            sSQL = sSQL & " FROM FILIAL F"
            sSQL = sSQL & " WHERE F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            sSQL = sSQL + " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "

        End If
        sSQL = sSQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        Dim RS As ADODB.Recordset
        RS = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

        While RS.EOF = False
            ' Branch numbers are zero-padded to 4 digits, so branch 7 shows as "0007". SSTab_Click
            ' reads it back with Left(4) and Val and gets 7.
            lstFilial.AddItem(VB.Right("0000" & RS.Fields("FilNroFilial").Value, 4) & " - " & RS.Fields("filNomeFilial").Value)
            RS.MoveNext()
        End While
L0:
        ' The guard covers the error path where Execute failed and RS was never assigned.
        If (Not RS Is Nothing) Then RS.Close()
        RS = Nothing
        Exit Sub

' Errors go to CR_TrataErros. A return of 5 resumes at the next statement, and any other value
' jumps to L0 to close the recordset and leave.
L1:
        Dim Rc As Short
        Rc = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If Rc = 5 Then Resume Next
        Resume L0

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Turns decimal hours into minutes, rounding the fraction to two places first. For example,
    ''' 7.5 gives 7*60 plus 0.50*60 = 30, so 450.
    ''' </summary>
    Function fConvCents2Min(ByVal pValor As Double) As Integer
        Dim nTemp1 As Integer
        Dim nTemp2 As Integer
        nTemp1 = VB.Int(pValor)
        ' The fraction is formatted to two decimals and then scaled to a whole number: 0.5 becomes
        ' "0.50", then 50.
        nTemp2 = VB6Methods.Format6(100 * VB6Methods.Format6(pValor - nTemp1, "##0.00", 0, 0), "##0", 0, 0)
        ' The "0" format rounds the minutes of the fraction to a whole number, so 0.33 hours gives
        ' 19.8, which becomes 20.
        fConvCents2Min = (nTemp1 * 60) + VB6Methods.Format6((nTemp2 / 100) * 60, "0", 0, 0)
    End Function

    ''' <summary>
    ''' Reads the decimal part as minutes, not as a fraction of an hour. For example, 7.30 gives
    ''' 7*60 + 30 = 450. The result is a Short, so it tops out at 32767 minutes.
    ''' </summary>
    Public Function fConvHoras2Min(ByVal pValor As Double) As Short
        Dim nTemp1 As Short
        Dim nTemp2 As Short
        nTemp1 = VB.Int(pValor)
        nTemp2 = VB6Methods.Format6(100 * VB6Methods.Format6(pValor - nTemp1, "##0.00", 0, 0), "##0", 0, 0)
        fConvHoras2Min = CInt((nTemp1 * 60) + nTemp2)
    End Function

    ''' <summary>
    ''' Changing the sort option calls SSTab_Click. The argument is ignored, so the list is rebuilt
    ''' only while tab 4 is showing.
    ''' </summary>
    Private Sub opOrdem_Click(ByRef Index As Short)
        Call SSTab_Click(3)
    End Sub

    ''' <summary>
    ''' Only tab 4 does anything. Each time it is shown, lstColab is rebuilt from the current filter
    ''' selections, and earlier employee selections are dropped.
    ''' </summary>
    Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click
        Dim nCont As Object = Nothing
        Dim sSQL As String = ""
        Dim sFiliais As String = ""
        Dim oPessoaPto As New o77PessoaPto

        ' The base query takes employees of the logged-in company, joined across the four person
        ' tables, whose last situation is not '3'.
        If SSTab.Tab = 4 Then
            lstColab.Clear()

            sSQL = "select codpessoa, mteNroMatrExterno, mteNomeExtenso "
            sSQL = sSQL & " from CPA_PESSOA, PESSOA_FUNC, PESSOA_FIS_FUNC, MATRICULA_EXTERNA"
            sSQL = sSQL & " Where CodPessoa = pfuCodPessoa"
            sSQL = sSQL & " and CodPessoa = pffCodPessoa"
            sSQL = sSQL & " and CodPessoa = mteCodPessoa"
            sSQL = sSQL & " and mteultsituacao <>'3'"
            sSQL = sSQL & " and mtecodempresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"


            sFiliais = ""
            ' A filter is added only when some but not all items are selected. Selecting none or
            ' all leaves that dimension unrestricted.
            If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
                For nCont = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(nCont) Then
                        ' Branch numbers come from the first 4 characters through Val, so they go
                        ' into the IN list unquoted, for example "3,7,".
                        sFiliais = sFiliais & VB.Val(VB.Trim(VB.Left(lstFilial.List(nCont), 4))) & ","
                    End If
                Next nCont

                ' Removes the trailing comma, turning "3,7," into "3,7". This loop always adds at
                ' least one item because SelCount > 0.
                sFiliais = VB.Left(sFiliais, VB6Methods.Len6(sFiliais) - 1)
                sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sFiliais & ")"

            End If

            sFiliais = ""
            ' The variable reused from the branch step now collects quoted lotação codes from the
            ' first 17 characters, with embedded quotes doubled.
            If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
                For nCont = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(nCont) Then
                        ' Each code is trimmed of its padding and wrapped as 'code', so the list
                        ' becomes 'A','B' once the trailing comma is removed.
                        sFiliais = sFiliais & "'" & Replace(VB.Trim(VB.Left(lstLotacao.List(nCont), 17)), "'", "''") & "',"
                    End If
                Next nCont
                sFiliais = VB.Left(sFiliais, VB6Methods.Len6(sFiliais) - 1)
                sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sFiliais & ")"
            End If
            sFiliais = ""
            If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
                For nCont = 0 To LstCargo.ListCount - 1
                    If LstCargo.Selected(nCont) Then
                        sFiliais = sFiliais & "'" & Replace(VB.Trim(VB.Left(LstCargo.List(nCont), 8)), "'", "''") & "',"
                    End If
                Next nCont
                sFiliais = VB.Left(sFiliais, VB6Methods.Len6(sFiliais) - 1)
                sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sFiliais & ")"
            End If

            sFiliais = ""
            If lstHorario.SelCount > 0 And lstHorario.ListCount <> lstHorario.SelCount Then
                For nCont = 0 To lstHorario.ListCount - 1
                    If lstHorario.Selected(nCont) Then
                        sFiliais = sFiliais & "'" & Replace(VB.Trim(VB.Left(lstHorario.List(nCont), 8)), "'", "''") & "',"
                    End If
                Next nCont
                sFiliais = VB.Left(sFiliais, VB6Methods.Len6(sFiliais) - 1)
                sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodHorario IN (" & sFiliais & ")"
            End If

            ' opOrdem(0) is the control opOrdem_001, because of the array order set in
            ' InitializeComponents. When it is on, results are ordered by name, otherwise by
            ' matrícula.
            If opOrdem(0).Value = True Then
                sSQL = sSQL & " order by mteNomeExtenso"
            Else
                sSQL = sSQL & " order by mteNroMatrExterno"
            End If

            Dim RS As ADODB.Recordset
            RS = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
            ' An empty result shows a notice and returns with lstColab already cleared.
            If RS.EOF = True Then
                VB6Methods.MsgBox6("Nenhum colaborador selecionado", MsgBoxStyle.Information, "AVISO")
                RS.Close()
                Exit Sub
            End If
            While RS.EOF = False
                ' Line layout: matrícula padded to 8, then " - " (ending at column 11), then the
                ' name padded to 100, then CodPessoa. sGravaDiaPonte reads the name from column 12
                ' and the code from the right-hand end.
                lstColab.AddItem(VB.Left((RS.Fields("mteNroMatrExterno").Value & Space(8)), 8) & " - " & VB.Left((RS.Fields("mteNomeExtenso").Value & Space(100)), 100) & RS.Fields("CodPessoa").Value)
                RS.MoveNext()
            End While
            RS.Close()

        End If
    End Sub



    ''' <summary>
    ''' Saves one record for each selected employee. A missing horário cancels the whole run, while
    ''' an employee with no processed period or an overlapping range is skipped with a notice.
    ''' </summary>
    Sub sGravaDiaPonte()
        On Error GoTo L2

        Dim nSeg As Short
        Dim RS As ADODB.Recordset
        Dim sSQL As String = ""
        Dim RS1 As ADODB.Recordset
        Dim dData1 As Date
        Dim dData As Date
        Dim nCiclo1 As Short
        Dim nCiclo As Short
        Dim bPrimDia As Boolean

        Dim sStatPrw As String = ""
        Dim oPeriodo As New o77Periodo
        Dim dLimInf As Date
        Dim dLimSup As Date
        Dim nHT As Short
        Dim nDia As Short
        Dim nDiaSem As Short
        Dim oHorJorn As o77HorarioJornada
        Dim sHorario As String = ""
        Dim i As Double

        ' Day, start and end must all be filled, and each check puts focus back on the empty
        ' field.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDiaPonte) = "" Then
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txDiaPonte.SetFocus()
            Exit Sub
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(txInicio) = "" Then
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txInicio.SetFocus()
            Exit Sub
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(txFim) = "" Then
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txFim.SetFocus()
            Exit Sub
        End If
        ' The end must not come before the start, and at least one employee must be selected
        ' before any database work begins.
        If VB6Methods.CDate6(txInicio.FormattedText) > VB6Methods.CDate6(txFim.FormattedText) Then
            VB6Methods.MsgBox6("Data de fim não pode ser menor que a data de início.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        If lstColab.SelCount = 0 Then
            VB6Methods.MsgBox6("Nenhum colaborador selecionado.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' The start date becomes a "YYYYMM" competence, which oPeriodo.Monta uses with the closing
        ' day to get that period's start and end limits.
        sStatPrw = VB6Methods.Format6(txInicio.FormattedText, "YYYYMM", 0, 0)
        With oPeriodo
            .Monta(CInt(sStatPrw), L_LIB.oRegParam.DiaFechamPonto)
            dLimInf = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            dLimSup = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
            ' If the start date falls inside the computed period, that competence is kept. If it
            ' falls before, the previous month is used. If it falls after, the next month is used,
            ' and Monta is rebuilt so GetIndice works on the right period.
            If VB6Methods.CDate6(txInicio.FormattedText) >= dLimInf And VB6Methods.CDate6(txInicio.FormattedText) <= dLimSup Then
                oDPnte.CompetInicio = sStatPrw
            ElseIf VB6Methods.CDate6(txInicio.FormattedText) < dLimInf Then
                oDPnte.CompetInicio = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6(txInicio.FormattedText)), "YYYYMM", 0, 0)
                .Monta(oDPnte.CompetInicio, L_LIB.oRegParam.DiaFechamPonto)
                dLimInf = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
                dLimSup = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
            ElseIf VB6Methods.CDate6(txInicio.FormattedText) > dLimSup Then
                oDPnte.CompetInicio = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", 1, VB6Methods.CDate6(txInicio.FormattedText)), "YYYYMM", 0, 0)
                .Monta(oDPnte.CompetInicio, L_LIB.oRegParam.DiaFechamPonto)
                dLimInf = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
                dLimSup = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
            End If
            ' GetIndice runs against whichever period Monta built last, so the rebuild in the
            ' branches above must come first.
            oDPnte.IndiceInicio = .GetIndice(txInicio.FormattedText)
        End With
        ' The end date goes through the same competence and period logic to set CompetFim and
        ' IndiceFim.
        sStatPrw = VB6Methods.Format6(txFim.FormattedText, "YYYYMM", 0, 0)
        With oPeriodo
            Call .Monta(CInt(sStatPrw), L_LIB.oRegParam.DiaFechamPonto)
            dLimInf = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            dLimSup = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
            If VB6Methods.CDate6(txFim.FormattedText) >= dLimInf And VB6Methods.CDate6(txFim.FormattedText) <= dLimSup Then
                oDPnte.CompetFim = sStatPrw
            ElseIf VB6Methods.CDate6(txFim.FormattedText) < dLimInf Then
                oDPnte.CompetFim = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6(txFim.FormattedText)), "YYYYMM", 0, 0)
                .Monta(oDPnte.CompetFim, L_LIB.oRegParam.DiaFechamPonto)
                dLimInf = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
                dLimSup = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
            ElseIf VB6Methods.CDate6(txFim.FormattedText) > dLimSup Then
                oDPnte.CompetFim = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", 1, VB6Methods.CDate6(txFim.FormattedText)), "YYYYMM", 0, 0)
                .Monta(oDPnte.CompetFim, L_LIB.oRegParam.DiaFechamPonto)
                dLimInf = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
                dLimSup = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
            End If
            oDPnte.IndiceFim = .GetIndice(txFim.FormattedText)
        End With

        ' These values are the same for every employee, so they are set once before the loop.
        oDPnte.DataPte = txDiaPonte.FormattedText
        oDPnte.inicio = txInicio.FormattedText
        oDPnte.FIM = txFim.FormattedText
        ' A non-numeric value here raises an error, which L2 reports before the run ends.
        oDPnte.Horas = CShort(txValor.Text)
        ' Each selected line is handled in list order. Earlier employees stay saved if a later one
        ' cancels the run.
        For nSeg = 0 To lstColab.ListCount - 1
            If lstColab.Selected(nSeg) Then
                nHT = 0

                ' Takes the last 8 characters and trims them. This works because the name before
                ' CodPessoa is padded with spaces to 100 characters.
                lCodPessoa = VB.Trim(VB.Right(lstColab.List(nSeg), 8))
                oDPnte.CodPessoa = lCodPessoa
                ' The employee's horário decides, through TipoCiclo, how the day-in-cycle (nDia)
                ' and the weekday (nDiaSem) are found.
                sHorario = CR77Lib.oModObj.CR_f76GetCodHorario(lCodPessoa)

                sSQL = "Select TipoCiclo from CPA_HORARIO where CodHorario='" & Replace(sHorario, "'", "''") & "'"
                'Obter o tipo de Horário se é Semanal
                RS = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
                ' Only TipoCiclo is read. The recordset is closed on both branches before moving
                ' on.
                If RS.EOF = False Then
                    nCiclo1 = RS.Fields("TipoCiclo").Value
                    RS.Close()

                Else
                    RS.Close()
                    VB6Methods.MsgBox6("Horário " & sHorario & " não cadastrado no ponto, Processo cancelado.", MsgBoxStyle.Information, "AVISO")
                    ' Jumps straight to cleanup, so the remaining employees are not processed and
                    ' the completion message is skipped.
                    GoTo L1

                End If

                ' Posiciona no dia da pontuação, para obter o ciclo
                If nCiclo1 = 0 Or nCiclo1 = 1 Then
                    ' For cycle types 0 and 1 the cycle day is always 1. Type 0 uses weekday 0,
                    ' and type 1 uses the real weekday of the chosen day.
                    nDia = 1

                    If nCiclo1 = 0 Then
                        nDiaSem = 0
                    Else
                        nDiaSem = VB6Support.Weekday6(CDate(txDiaPonte.FormattedText), 1)
                    End If

                Else ' HORARIO ESPECIAL
                    ' Any other cycle type finds the employee's latest CPA_IMAGEM_PONTO row dated
                    ' on or before the day before the chosen day. The query is written for each
                    ' database class: TOP(1) or TOP 1, LIMIT 1, or a ROWNUM subquery.
                    If CR77LibLogin.HSIS.BDClasse = 2 Or  _
                        CR77LibLogin.HSIS.BDClasse = 4 _
                         Then
                        ' The format slot puts "(1)" after TOP for class 2 and " 1 " for class 4,
                        ' so both become a single-row TOP query.
                        sSQL = String.Format("select top{0} DataMarcada, Ciclo From CPA_IMAGEM_PONTO Where CodPessoa = ", If(CR77LibLogin.HSIS.BDClasse = 2, "(1)", " 1 ")) & lCodPessoa
                        sSQL = sSQL & " and DataMarcada <= " & CR77Lib.oLib.CR_fFormatData(VB6VariantMethods.DateAdd6("d", -1, txDiaPonte.FormattedText), CR77LibLogin.HSIS.BDClasse)
                        sSQL = sSQL & " order by DataMarcada desc"
                    ElseIf CR77LibLogin.HSIS.BDClasse = 3 Then
                        ' Class 3 limits the query to one row with LIMIT 1 after the descending
                        ' order.
                        sSQL = "select DataMarcada, Ciclo From CPA_IMAGEM_PONTO Where CodPessoa = " & lCodPessoa
                        sSQL = sSQL & " and DataMarcada <= " & CR77Lib.oLib.CR_fFormatData(VB6VariantMethods.DateAdd6("d", -1, txDiaPonte.FormattedText), CR77LibLogin.HSIS.BDClasse)
                        sSQL = sSQL & " order by DataMarcada desc"
                        sSQL = sSQL & " limit 1"


                    Else
                        ' Other classes sort in a subquery first and then keep ROWNUM = 1, so the
                        ' row kept is the latest one.
                        sSQL = "select DataMarcada, Ciclo From (select DataMarcada, Ciclo From CPA_IMAGEM_PONTO Where CodPessoa = " & lCodPessoa
                        sSQL = sSQL & " and DataMarcada <= " & CR77Lib.oLib.CR_fFormatData(VB6VariantMethods.DateAdd6("d", -1, txDiaPonte.FormattedText), CR77LibLogin.HSIS.BDClasse)
                        sSQL = sSQL & " order by DataMarcada desc)"
                        sSQL = sSQL & " where rownum = 1"
                    End If
                    ' RS1 takes the stored Ciclo as the starting cycle day.
                    RS1 = CR77LibLogin.HSIS.BDConexao.Execute(sSQL)
                    If RS1.EOF = False Then
                        'obtém os ciclos cadastrados para aquela pessoa
                        dData1 = RS1.Fields("DataMarcada").Value
                        'obtém o ciclo
                        nCiclo = RS1.Fields("Ciclo").Value
                        RS1.Close()
                        ' Walks each day from that stored date up to the chosen day, advancing the
                        ' cycle day at each weekday-1 day and wrapping past TipoCiclo. For
                        ' example, with Ciclo 2 and TipoCiclo 3, the first such day keeps 2, the
                        ' next gives 3, and the one after wraps to 1.
                        nDia = nCiclo

                        bPrimDia = True
                        ' The loop steps through the date's numeric value one day at a time,
                        ' covering both ends.
                        For i = VB6Support.DateToDouble6(dData1) To VB6Support.DateToDouble6(VB6Methods.CDate6(txDiaPonte.FormattedText))
                            dData = VB6Support.DoubleToDate6(i)
                            ' Verifica se foi encontrado o dia ZERO
                            If VB6Support.Weekday6(dData, 1) = 1 And bPrimDia Then
                                nDia = nCiclo
                                bPrimDia = False
                            ElseIf VB6Support.Weekday6(dData, 1) = 1 Then
                                nDia = nDia + 1
                                ' TipoCiclo serves as the number of days in the cycle here:
                                ' passing it wraps back to day 1.
                                If nDia > nCiclo1 Then
                                    nDia = 1
                                End If
                            End If
                            ' After the last pass this holds the weekday of the chosen day itself.
                            nDiaSem = VB6Support.Weekday6(dData, 1)
                        Next i
                    Else
                        RS1.Close()
                        VB6Methods.MsgBox6("Colaborador sem nenhum período processado. Crachá(" & oCadCPess.GetCracha(lCodPessoa) & ")", MsgBoxStyle.Information, "AVISO")
                        ' An employee with no earlier row is skipped with a notice showing the
                        ' crachá, and the loop goes on.
                        Continue For

                    End If

                End If
                ' The cycle day and weekday select that day's schedule. Its hours for turn 0
                ' become the employee's HorasDebito.
                oHorJorn = oCadHor.GetJornadaDia(P_EmpHorar, sHorario, nDia, nDiaSem)
                nHT = oHorJorn.CalculaCHTurno(0)
                oDPnte.HorasDebito = nHT
                ' The record is checked only after HorasDebito is set. A range that overlaps an
                ' existing one skips this employee.
                If oCadoDPnte.ValidaPeriodo(oDPnte) = False Then
                    ' Mid from column 12 with length 90 picks the name part of the lstColab line
                    ' laid out in SSTab_Click.
                    VB6Methods.MsgBox6("Período informado para a compensação invade outro período já criado para a mesma pessoa, processo cancelado." & vbNewLine & ("Colaborador : " & VB.Trim(VB.Mid(lstColab.List(nSeg), 12, 90))), MsgBoxStyle.Information, "AVISO")
                    Continue For
                End If

                ' Exclui runs with the same oDPnte right before Inclui, so the insert is never
                ' followed by a delete in this step.
                oCadoDPnte.Exclui(oDPnte)
                oCadoDPnte.Inclui(oDPnte)
                ' The audit entry records the crachá and the chosen day for each stored record.
                CR77Lib.oAudit.CR_Registra("Dia Ponte/Inclui/Crachá/data: " & oCadCPess.GetCracha(lCodPessoa) & " - " & txDiaPonte.FormattedText)


            End If
        Next nSeg
        ' This is reached only when no horário was missing and no error occurred. Skipped
        ' employees do not prevent it.
        VB6Methods.MsgBox6("Processo concluído.", MsgBoxStyle.Information, "AVISO")
' Shared exit for normal completion, a cancel and errors. It restores the mouse pointer and hides
' any static message.
L1:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        CR77Lib.oErr.CR_HideStaticMsg("")
        MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Reports the error with a fixed context and resumes at L1, so the cursor is always restored.
L2:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Salva Dia Ponte")
        Resume L1
        Resume
    End Sub
End Class
