' Builds an hour-bank ("banco de horas") report for one competence. Form_Load fills the lstFilial,
' lstLotacao, LstCargo and LstSuperv pick lists and derives mskCompetFolha from the active
' competence. Switching to tab 4 fills lstColab. On print, sImprime clears the CPA_BANCO_HORAS
' rows for this station and competence. It then fills them in two phases: first from payroll
' detail rows, then, unless CustomID is CST0211, from CPA_MOVIMENTO_APURADO by update-or-insert.
' Last, it runs the report restricted to that station and competence. The shared state is the list
' selections, lCodPessoa from the CRMATR1 selector and the two competence boxes.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports ADODB

Friend Class F77RelBancoHorasNew2
    Inherits VB6Form

    ''' <summary>
    ''' Report manager used by sImprime, which replaces it with a new instance on every print before
    ''' logging on and setting formulas.
    ''' </summary>
    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Person code returned by the CRMATR1 selector, with 0 meaning no single person. When it is
    ''' positive, sImprime and sGeraCyrevo use it instead of every list filter, while SSTab_Click
    ''' adds it alongside the lotação, cargo and supervisor filters.
    ''' </summary>
    Dim lCodPessoa As Integer
    Dim nroPrm As Short
    ''' <summary>
    ''' Filled in Form_Load from the RELBCOHORA privilege entry of L_LIB.A_Priv.
    ''' </summary>
    Dim sUsrPrivInd As String = ""
    ''' <summary>
    ''' oLot and oCargo are read like cursors: MontaSet opens the set, Retorno stays 0 while a
    ''' current record exists, and LeProximo moves to the next one.
    ''' </summary>
    Dim oLot As o76Lotacao = New o76Lotacao
    Dim oCargo As o76CadCargos = New o76CadCargos
    Dim oFilial As o76Filial = New o76Filial

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optQbr = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optQbr_000, optQbr_001, optQbr_003, optQbr_002})
        opOrdem = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opOrdem_000, opOrdem_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Reloads LstCargo with Habilitado 0 when Check1 is checked and 1 when it is not, while
    ''' Form_Load starts with 0. Clearing the list drops any cargo selection the user had made.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.CheckedChanged
        With oCargo
            ' The connection is set again before MontaSet, so this reload doesn't depend on the
            ' state Form_Load left on oCargo.
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            .Habilitado = CShort(If(Check1.Value = VBRUN.CheckBoxConstants.vbChecked, 0, 1))
            .MontaSet()
            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                ' The cargo code is padded or cut to exactly 8 characters before " - " and the
                ' name. sImprime, SSTab_Click and sGeraCyrevo read the code back with Left(…, 8),
                ' so both widths must change together.
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With

    End Sub


    ''' <summary>
    ''' Reloads lstLotacao with LotAtiva 0 when the box is checked and 1 otherwise, reusing the
    ''' connection and BDClasse that Form_Load set on oLot. Any previous lotação selection is lost.
    ''' </summary>
    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.CheckedChanged
        With oLot
            .CodEmpresa = P_EmpLotac
            .TotalSet = True
            .LotAtiva = CShort(If(chkDesabilitadas.Value = VBRUN.CheckBoxConstants.vbChecked, 0, 1))
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            Do While oLot.Retorno = 0
                ' The 17-character code width must match the Left(…, 17) reads in the filter
                ' builders.
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

    End Sub


    ''' <summary>
    ''' Clears every lotação selection. The list is hidden while each item is toggled and shown
    ''' again afterwards.
    ''' </summary>
    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim x As Short

        lstLotacao.Visible = False
        For x = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(x) = False
        Next
        lstLotacao.Visible = True

    End Sub


    ''' <summary>
    ''' Selects every lotação. Selecting all gives the same query as selecting none, because the
    ''' filters skip a list whose SelCount equals ListCount.
    ''' </summary>
    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim x As Short

        lstLotacao.Visible = False
        For x = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(x) = True
        Next
        lstLotacao.Visible = True

    End Sub


    ''' <summary>
    ''' Selects every LstCargo item.
    ''' </summary>
    Private Sub Command1_Click() Handles Command1.Click
        Dim x As Short

        LstCargo.Visible = False
        For x = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(x) = True
        Next x
        LstCargo.Visible = True

    End Sub


    ''' <summary>
    ''' Clears every LstCargo selection.
    ''' </summary>
    Private Sub Command2_Click() Handles Command2.Click
        Dim x As Short

        LstCargo.Visible = False
        For x = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(x) = False
        Next x
        LstCargo.Visible = True

    End Sub


    ''' <summary>
    ''' Selects every lstFilial item.
    ''' </summary>
    Private Sub Command3_Click() Handles Command3.Click

        Dim x As Short

        lstFilial.Visible = False
        For x = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(x) = True
        Next
        lstFilial.Visible = True

    End Sub


    ''' <summary>
    ''' Clears every lstFilial selection.
    ''' </summary>
    Private Sub Command4_Click() Handles Command4.Click
        Dim x As Short

        lstFilial.Visible = False
        For x = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(x) = False
        Next
        lstFilial.Visible = True

    End Sub


    ''' <summary>
    ''' Clears every lstColab selection, which lets the lstFilial, lstLotacao, LstCargo and
    ''' LstSuperv filters apply again in sImprime.
    ''' </summary>
    Private Sub Command5_Click() Handles Command5.Click
        Dim x As Short

        lstColab.Visible = False
        For x = 0 To lstColab.ListCount - 1
            lstColab.Selected(x) = False
        Next
        lstColab.Visible = True

    End Sub


    ''' <summary>
    ''' Selects every lstColab item. With all selected, the collaborator filter is skipped and the
    ''' other lists' filters are used instead.
    ''' </summary>
    Private Sub Command6_Click() Handles Command6.Click
        Dim x As Short

        lstColab.Visible = False
        For x = 0 To lstColab.ListCount - 1
            lstColab.Selected(x) = True
        Next
        lstColab.Visible = True

    End Sub


    ''' <summary>
    ''' Clears every LstSuperv selection.
    ''' </summary>
    Private Sub Command7_Click() Handles Command7.Click
        Dim x As Short

        LstSuperv.Visible = False
        For x = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(x) = False
        Next x
        LstSuperv.Visible = True

    End Sub


    ''' <summary>
    ''' Selects every LstSuperv item.
    ''' </summary>
    Private Sub Command8_Click() Handles Command8.Click
        Dim x As Short

        LstSuperv.Visible = False
        For x = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(x) = True
        Next x
        LstSuperv.Visible = True

    End Sub

    ''' <summary>
    ''' Shows errors raised by the person selector with style 16 under the selection title. The
    ''' returned value is not used.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim Retorno As Short
        Retorno = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' A positive Status stores the chosen person, and anything else resets lCodPessoa to 0 so the
    ''' list filters take over again in sImprime.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        On Error GoTo L1
        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
        Else
            lCodPessoa = 0
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
L0:
        Exit Sub
L1:
        Dim Retorno As Short
        Retorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta")
        ' When CR_TrataErros returns 5, execution continues at the statement after the failing
        ' one. Otherwise it leaves through L0.
        If Retorno = 5 Then Resume Next
        Resume L0
    End Sub

    ''' <summary>
    ''' Dispatches toolbar buttons by Key: SAI unloads the form, IMPRIME runs sImprime, and any
    ''' other key does nothing.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim Retorno As Short

        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)

            Case "IMPRIME"
                sImprime()

            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' The order matters here. The selector must start before the lists load, and the parameter
    ''' warnings come before the competence is set, whose derived payroll competence needs
    ''' BcoHorasFolha.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        '**Código Específico**
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        ' Configures the toolbar's buttons from this flag string, as the library call defines
        ' them.
        CRTBAR1.CR_SetBarra("0000001")

        sUsrPrivInd = L_LIB.A_Priv.RELBCOHORA

        Me.Top = 50
        Me.Left = 50

        ' Opening on tab 0 means the collaborator list is only loaded once the user moves to tab
        ' 4.
        SSTab.Tab = 0
        ' Default break option is array position 1, so an untouched form sends Quebra = 1 to the
        ' report.
        optQbr(1).Value = True

        ' MATRIC options have to be set before CR_fStartMATRIC reads them. If the start fails, the
        ' form unloads and none of the lists are loaded.
        With CRLibMatric.MATRIC
            .Candidato = 0
            .Cadastro = 0
            .Pessoa = 0
            .Situacao = 2
            .PermiteSelecao = True
        End With

        If Not CRLibMatric.CR_fStartMATRIC(Me.CRMATR1) Then
            VB6Methods.Unload6(Me)
            Exit Sub
        End If

        sListaFilial()
        sListaSuperv()

        ' The initial lotação load uses LotAtiva 1, the same value chkDesabilitadas uses when
        ' unchecked.
        With oLot
            CR77LibLogin.SetaConexao(.BD)
            .BDClasse = HSIS.BDClasse
            .CodEmpresa = P_EmpLotac
            .TotalSet = True
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            Do While oLot.Retorno = 0
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

        ' The initial cargo load uses Habilitado 0, the value Check1_Click uses when checked.
        With oCargo
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            .Habilitado = 0
            .MontaSet()
            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With

        ' Missing parameters only produce a warning and loading goes on. sImprime still splices
        ' these parameter values into its SQL as they are.
        If L_LIB.oRegParam.BcoHorasFolha = "" Then
            VB6Methods.MsgBox6("Folha para consulta do banco de horas não informada, revise parâmetro 36", MsgBoxStyle.Information, "AVISO")
        End If

        If L_LIB.oRegParam.BcoHorasSaldoNeg = "" Then
            VB6Methods.MsgBox6("Rubrica contendo o saldo negativo para consulta do banco de horas não informada, revise parâmetro 37", MsgBoxStyle.Information, "AVISO")
        End If

        If L_LIB.oRegParam.BcoHorasSaldoPos = "" Then
            VB6Methods.MsgBox6("Rubrica contendo o saldo positivo para consulta do banco de horas não informada, revise parâmetro 38", MsgBoxStyle.Information, "AVISO")
        End If

        If L_LIB.oRegParam.BcoHorasAtualNeg = "" Then
            VB6Methods.MsgBox6("Rubrica associada ao valor negativo de banco de horas não informada, revise parâmetro 39", MsgBoxStyle.Information, "AVISO")
        End If

        If L_LIB.oRegParam.BcoHorasAtualPos = "" Then
            VB6Methods.MsgBox6("Rubrica associada ao valor positivo de banco de horas não informada, revise parâmetro 40", MsgBoxStyle.Information, "AVISO")
        End If

        ' The four HorasComp parameters are only checked when CustomID is CST0167, and CST0205
        ' checks only HorasCompAtualPos with its own message.
        If HSIS.CustomID = "CST0167" Then
            If L_LIB.oRegParam.HorasCompSaldoNeg = "" Then
                VB6Methods.MsgBox6("Rubrica contendo o saldo negativo para consulta das Horas Compensadas não informada, revise parâmetro 53", MsgBoxStyle.Information, "AVISO")
            End If

            If L_LIB.oRegParam.HorasCompSaldoPos = "" Then
                VB6Methods.MsgBox6("Rubrica contendo o saldo positivo para consulta das Horas Compensadas não informada, revise parâmetro 54", MsgBoxStyle.Information, "AVISO")
            End If

            If L_LIB.oRegParam.HorasCompAtualNeg = "" Then
                VB6Methods.MsgBox6("Rubrica associada ao valor negativo das Horas Compensadas não informada, revise parâmetro 55", MsgBoxStyle.Information, "AVISO")
            End If

            If L_LIB.oRegParam.HorasCompAtualPos = "" Then
                VB6Methods.MsgBox6("Rubrica associada ao valor positivo das Horas Compensadas não informada, revise parâmetro 56", MsgBoxStyle.Information, "AVISO")
            End If
        End If

        If HSIS.CustomID = "CST0205" Then
            If L_LIB.oRegParam.HorasCompAtualPos = "" Then
                VB6Methods.MsgBox6("Rubrica associada ao valor positivo de banco de horas II não informada, revise parâmetro 56", MsgBoxStyle.Information, "AVISO")
            End If
        End If

        ' The active competence is formatted with a slash after the fourth character, so "202403"
        ' is shown as "2024/03".
        mskCompet.Text = VB6Methods.Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@")

        ' Called directly so mskCompetFolha is derived from the loaded competence before the user
        ' edits anything.
        mskCompet_Change()

    End Sub


    ''' <summary>
    ''' Fills lstFilial with enabled branches (filHabilitado 0 or null) of the current company,
    ''' ordered by company and branch number.
    ''' </summary>
    Private Sub sListaFilial()
        Dim Retorno As Short

        On Error GoTo L1

        Dim Sql As String
        Dim rsListaFilial As ADODB.Recordset

        Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

        lstFilial.Clear()

        ' Users with UsrNivel above 0 and a restriction type above 1 only see branches linked to
        ' one of their profiles. DISTINCT keeps a branch linked through several profiles from
        ' showing twice.
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
            Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            Sql = Sql & " AND F.filNroFilial = PF.NroFilial"
            Sql = Sql & " AND F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "

            Sql = Sql & " AND PF.CodPerfil IN "
            Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            Sql = Sql & " WHERE UP.CodUsuario='" & UCase(Replace(HSIS.UsrNome, "'", "''")) & "')"
        Else
            Sql = Sql & " FROM FILIAL F"
            Sql = Sql & " WHERE F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        rsListaFilial = HSIS.BDConexao.Execute(Sql, , 0)

        Do While Not rsListaFilial.EOF
            ' The branch number is left-padded to four digits, so branch 7 becomes "0007 - name".
            ' The filters read it back with Val(Left(…, 4)), giving 7.
            lstFilial.AddItem(Strings.Right("0000" & rsListaFilial.Fields.Item("FilNroFilial").Value, 4) & " - " & rsListaFilial.Fields.Item("filNomeFilial").Value)
            rsListaFilial.MoveNext()
        Loop

L0:
        ' Reached after success and after an error. The Nothing check covers an Execute that
        ' failed before the recordset was assigned.
        If Not rsListaFilial Is Nothing Then rsListaFilial.Close()
        rsListaFilial = Nothing
        Exit Sub
L1:
        Retorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If Retorno = 5 Then Resume Next
        Resume L0

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload


        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Derives the payroll competence (mskCompetFolha) from the typed competence each time
    ''' mskCompet changes.
    ''' </summary>
    Private Sub mskCompet_Change() Handles mskCompet.Change

        Dim sCompet As String
        Dim iMes As Short
        Dim iAno As Short

        sCompet = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)

        ' Only a complete six-character value is processed, so a partly typed competence leaves
        ' mskCompetFolha unchanged. An invalid full value shows message 535 and returns focus.
        If VB6Methods.Len6(sCompet) = 6 Then
            If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) <> 0 Then
                oErr.CR_Msg(535, 16, "Crítica")
                mskCompet.SetFocus()
            Else

                ' The fifth character of a five-character BcoHorasFolha chooses the offset: "1"
                ' means the previous month, "2" means the same month. The first four characters
                ' are the secondary payroll type that sImprime filters on.
                If VB6Methods.Len6(L_LIB.oRegParam.BcoHorasFolha) = 5 And Strings.Right(L_LIB.oRegParam.BcoHorasFolha, 1) = "1" Then

                    ' The date is built as day 01, then the month, then the year, and moved back
                    ' one month. Read as day/month/year, competence 202403 gives 202402, and
                    ' 202401 gives 202312.
                    mskCompetFolha.Text = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6("01" & "/" & Strings.Right(sCompet, 2) & "/" & Strings.Left(sCompet, 4))), "YYYYMM")
                ElseIf VB6Methods.Len6(L_LIB.oRegParam.BcoHorasFolha) = 5 And Strings.Right(L_LIB.oRegParam.BcoHorasFolha, 1) = "2" Then

                    mskCompetFolha.Text = sCompet
                Else
                    ' With no offset character in the parameter, these three CustomID values use
                    ' the same month and every other installation uses the previous month.
                    If HSIS.CustomID = "CST0187" Or HSIS.CustomID = "CST0171" Or HSIS.CustomID = "CST0125" Then
                        mskCompetFolha.Text = sCompet
                    Else
                        mskCompetFolha.Text = VB6Methods.Format6(VB6VariantMethods.DateAdd6("m", -1, VB6Methods.CDate6("01" & "/" & Strings.Right(sCompet, 2) & "/" & Strings.Left(sCompet, 4))), "YYYYMM")
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus

        ' The mask takes four digits, a literal slash and two digits. The six-character check in
        ' mskCompet_Change relies on the unmasked value that GetTextBoxValue returns.
        mskCompet.Mask = "####\/##"

    End Sub

    ''' <summary>
    ''' Rebuilds this station's CPA_BANCO_HORAS rows for the competence, then previews the report.
    ''' Phase one inserts one row per person from payroll rubrics of mskCompetFolha. Phase two,
    ''' skipped for CST0211, adds movement totals of mskCompet to an existing row or inserts a new
    ''' one. All amounts are stored as whole minutes.
    ''' </summary>
    Public Sub sImprime()
        On Error GoTo ErrorHandler

        Dim rsImprime As ADODB.Recordset
        Dim rsUpdate As ADODB.Recordset
        Dim Sql As String
        Dim sColab As Integer
        Dim a, b As Integer
        Dim Retorno As Short
        Dim p1 As Integer
        Dim p2 As Integer
        Dim p3 As Integer
        Dim p4 As Integer
        Dim p5 As Integer
        Dim p6 As Integer
        Dim p7 As Integer
        Dim p8 As Integer
        Dim p9 As Integer
        Dim sFormula As String
        Dim bQuebra As Short

        ' Both competences must pass validation. A failure jumps to L3, which only restores the
        ' mouse pointer, so nothing is deleted or inserted.
        If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) <> 0 Then
            Retorno = oErr.CR_Msg(535, 16, "Crítica")
            mskCompet.SetFocus()
            GoTo L3
        End If

        If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetFolha)) <> 0 Then
            Retorno = oErr.CR_Msg(535, 16, "Crítica")
            mskCompetFolha.SetFocus()
            GoTo L3
        End If

        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Dim sFiltro As String
        Dim sFiltroColab As String

        sFiltro = ""
        sFiltroColab = ""
        ' A partial collaborator selection takes precedence, and the lstFilial, lstLotacao,
        ' LstCargo and LstSuperv filters are then ignored. A list with none or all items selected
        ' adds no condition.
        If lstColab.SelCount > 0 And lstColab.SelCount <> lstColab.ListCount Then
            For a = 0 To lstColab.ListCount - 1
                If lstColab.Selected(a) Then
                    ' Collaborator items end with the person code after a fixed 111-character
                    ' prefix (8 + " - " + 100), and the trimmed last eight characters are read
                    ' back as that code.
                    sFiltroColab = sFiltroColab & Trim(Strings.Right(lstColab.List(a), 8)) & ","
                End If
            Next
            ' Drops the trailing comma, so selections 12 and 40 give the list "12,40".
            sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
            sFiltro = sFiltro & " AND fihCodPessoa IN (" & sFiltroColab & ")"

        Else
            sFiltroColab = ""
            '- Filial
            If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
                For a = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(a) Then
                        sFiltroColab = sFiltroColab & Val(Strings.Left(lstFilial.List(a), 4)) & ","
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                sFiltro = sFiltro & " AND fihNroFilial IN (" & sFiltroColab & ")"
            End If

            '- Lotação
            sFiltroColab = ""
            If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
                For a = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(a) Then
                        ' Lotação codes are quoted strings with single quotes doubled, taken from
                        ' the first 17 characters of each item.
                        sFiltroColab = sFiltroColab & "'" & Replace(Trim(Strings.Left(lstLotacao.List(a), 17)), "'", "''") & "',"
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                sFiltro = sFiltro & " AND fihCodLotacao IN (" & sFiltroColab & ")"
            End If

            '- Cargo

            sFiltroColab = ""
            If LstCargo.SelCount > 0 And LstCargo.SelCount <> LstCargo.ListCount Then
                For a = 0 To LstCargo.ListCount - 1
                    If LstCargo.Selected(a) Then
                        sFiltroColab = sFiltroColab & "'" & Replace(Trim(Strings.Left(LstCargo.List(a), 8)), "'", "''") & "',"
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                sFiltro = sFiltro & " AND fihCodCargo IN (" & sFiltroColab & ")"
            End If

            '- Supervisor
            sFiltroColab = ""
            If LstSuperv.SelCount > 0 And LstSuperv.SelCount <> LstSuperv.ListCount Then
                For a = 0 To LstSuperv.ListCount - 1
                    If LstSuperv.Selected(a) Then
                        sFiltroColab = sFiltroColab & Trim(Strings.Right(LstSuperv.List(a), 8)) & ","
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                ' The supervisor filter works because the payroll query below also joins
                ' PESSOA_FUNC.
                sFiltro = sFiltro & " AND PESSOA_FUNC.pfuCodPessoaSuperv IN (" & sFiltroColab & ")"
            End If

        End If

        'deleta temporario 

        HSIS.BDConexao.Execute("delete from CPA_BANCO_HORAS where NroEstacao = " & CStr(HSIS.NroEstacao) & " and Competencia = " & mskCompet.Text)

        ' The delete above removes only rows for this NroEstacao and competence, so a rerun does
        ' not duplicate rows and other stations' rows stay untouched.
        Sql = "select finCodPessoa, finCodigoRubrica, finValorReferencia from FICHAFINANC_HEADER, FICHAFINANC_DETALHE, PESSOA_FUNC "
        Sql = Sql & " Where fihCodPessoa = finCodPessoa"
        Sql = Sql & " and fihCodPessoa = pfuCodPessoa"
        Sql = Sql & " and fihTipoFolha  = finTipoFolha"
        Sql = Sql & " and fihTipoFolhaSecund = finTipoFolhaSecund"
        Sql = Sql & " and fihDataCompet = finDataCompet"
        Sql = Sql & " and fihDtInicVigencia = finDtInicVigencia"
        Sql = Sql & " and fihCaracFolha  = finCaracFolha"
        Sql = Sql & " and fihCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        ' The payroll header must match the company, the first four characters of BcoHorasFolha as
        ' secondary payroll type, and mskCompetFolha as competence.
        Sql = Sql & " and fihTipoFolhaSecund = '" & Replace(Strings.Left(L_LIB.oRegParam.BcoHorasFolha, 4), "'", "''") & "'"
        Sql = Sql & " and fihDataCompet = " & mskCompetFolha.Text

        ' The parameters are comma-separated rubric code lists placed straight into IN clauses.
        ' The accumulation loop below reads the same lists back through fRubricaNaLista.
        Sql = Sql & " and (finCodigoRubrica in (" & L_LIB.oRegParam.BcoHorasSaldoNeg & ")"
        Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.BcoHorasSaldoPos & ")"
        If L_LIB.oRegParam.BcoHorasPagoNeg <> "" Then
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.BcoHorasPagoNeg & ")"
        End If
        If L_LIB.oRegParam.BcoHorasPagoPos <> "" Then
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.BcoHorasPagoPos & ")"
        End If
        ' Only CST0211 pulls the AtualNeg and AtualPos rubrics from payroll, because that
        ' installation skips the second phase that would otherwise supply them.
        If HSIS.CustomID = "CST0211" Then
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.BcoHorasAtualNeg & ")"
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.BcoHorasAtualPos & ")"
        End If

        If L_LIB.oRegParam.HorasCompSaldoNeg <> "" Then
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.HorasCompSaldoNeg & ")"
        End If
        If L_LIB.oRegParam.HorasCompSaldoPos <> "" Then
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.HorasCompSaldoPos & ")"
        End If
        If L_LIB.oRegParam.HorasCompPagoNeg <> "" Then
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.HorasCompPagoNeg & ")"
        End If
        If L_LIB.oRegParam.HorasCompPagoPos <> "" Then
            Sql = Sql & " or finCodigoRubrica in (" & L_LIB.oRegParam.HorasCompPagoPos & ")"
        End If

        Sql = Sql & ")"

        ' A selected person replaces every list filter instead of being combined with them.
        If lCodPessoa > 0 Then
            Sql = Sql & " AND fihCodPessoa = " & lCodPessoa
        Else
            Sql = Sql & sFiltro
        End If

        ' Ordering by person is required: the loop below totals each contiguous run of rows for
        ' one person and writes one row per run.
        Sql = Sql & " Order by fihCodPessoa"

        rsImprime = HSIS.BDConexao.Execute(Sql, , 0)

        If Not rsImprime.EOF Then
            Do While Not rsImprime.EOF
                ' The variable a was the filter loop counter and from here holds the
                ' BcoHorasSaldoNeg total, so it is reset for every person along with p1 to p9.
                a = 0
                p1 = 0
                p2 = 0
                p3 = 0
                p4 = 0
                p5 = 0
                p6 = 0
                p7 = 0
                p8 = 0
                p9 = 0
                sColab = rsImprime.Fields.Item("finCodPessoa").Value
                ' Consumes rows while the person code stays the same. A rubric can count toward
                ' several totals if its code appears in several parameter lists.
                Do While sColab = rsImprime.Fields.Item("finCodPessoa").Value
                    ' A rubric counts toward a total when its code equals one of the
                    ' comma-separated codes in the parameter, so a code found in several lists
                    ' adds to each of them. An empty optional list never matches.
                    If fRubricaNaLista(L_LIB.oRegParam.BcoHorasSaldoNeg, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        ' Payroll references hold hours with a decimal fraction, which
                        ' fConvCents2Min turns into minutes, so 7.50 is added as 450.
                        a = a + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If fRubricaNaLista(L_LIB.oRegParam.BcoHorasSaldoPos, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        p1 = p1 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If fRubricaNaLista(L_LIB.oRegParam.BcoHorasPagoNeg, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        p2 = p2 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If fRubricaNaLista(L_LIB.oRegParam.BcoHorasPagoPos, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        p3 = p3 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If fRubricaNaLista(L_LIB.oRegParam.HorasCompSaldoNeg, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        p4 = p4 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If fRubricaNaLista(L_LIB.oRegParam.HorasCompSaldoPos, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        p5 = p5 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If fRubricaNaLista(L_LIB.oRegParam.HorasCompPagoNeg, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        p6 = p6 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If fRubricaNaLista(L_LIB.oRegParam.HorasCompPagoPos, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                        p7 = p7 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                    End If

                    If HSIS.CustomID = "CST0211" Then
                        If fRubricaNaLista(L_LIB.oRegParam.BcoHorasAtualNeg, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                            p8 = p8 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                        End If

                        If fRubricaNaLista(L_LIB.oRegParam.BcoHorasAtualPos, rsImprime.Fields.Item("finCodigoRubrica").Value) Then
                            p9 = p9 + fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("finValorReferencia").Value))
                        End If
                    End If

                    rsImprime.MoveNext()

                    ' Leaving on EOF is required because Fields can't be read past the last row,
                    ' and the outer loop then ends as well.
                    If rsImprime.EOF Then Exit Do

                Loop

                ' Only CST0211 also fills AtualNeg and AtualPos in phase one. Elsewhere those
                ' columns are filled by the update-or-insert of phase two.
                If HSIS.CustomID <> "CST0211" Then
                    Sql = "Insert into CPA_BANCO_HORAS (NroEstacao,CodPessoa,Competencia,SaldoNeg,SaldoPos,PagoNeg,PagoPos,HCSaldoNeg,HCSaldoPos,HCPagoNeg,HCPagoPos)"
                    Sql = Sql & " values (" & HSIS.NroEstacao & "," & sColab & "," & mskCompet.Text & "," & a & "," & p1 & "," & p2 & "," & p3 & "," & p4 & "," & p5 & "," & p6 & "," & p7 & ")"
                Else
                    Sql = "Insert into CPA_BANCO_HORAS (NroEstacao,CodPessoa,Competencia,SaldoNeg,SaldoPos,PagoNeg,PagoPos,HCSaldoNeg,HCSaldoPos,HCPagoNeg,HCPagoPos,AtualNeg,AtualPos)"
                    Sql = Sql & " values (" & HSIS.NroEstacao & "," & sColab & "," & mskCompet.Text & "," & a & "," & p1 & "," & p2 & "," & p3 & "," & p4 & "," & p5 & "," & p6 & "," & p7 & "," & p8 & "," & p9 & ")"
                End If
                HSIS.BDConexao.Execute(Sql)

            Loop

        End If

        ' For CST0211 the report runs on the phase-one rows alone.
        If HSIS.CustomID = "CST0211" Then
            GoTo continuawh
        End If

        sFiltro = ""
        sFiltroColab = ""
        ' Same selection rules as before, but phase two reads CPA_MOVIMENTO_APURADO, so the
        ' conditions name MATRICULA_EXTERNA, PESSOA_FUNC and PESSOA_FIS_FUNC columns instead of
        ' the payroll header ones.
        If lstColab.SelCount > 0 And lstColab.SelCount <> lstColab.ListCount Then
            For a = 0 To lstColab.ListCount - 1
                If lstColab.Selected(a) Then
                    sFiltroColab = sFiltroColab & Trim(Strings.Right(lstColab.List(a), 8)) & ","
                End If
            Next
            sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
            sFiltro = sFiltro & " AND MATRICULA_EXTERNA.mteCodPessoa IN (" & sFiltroColab & ")"

        Else
            sFiltroColab = ""
            '- Filial
            If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
                For a = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(a) Then
                        sFiltroColab = sFiltroColab & Val(Strings.Left(lstFilial.List(a), 4)) & ","
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                sFiltro = sFiltro & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sFiltroColab & ")"
            End If

            '- Lotação
            sFiltroColab = ""
            If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
                For a = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(a) Then
                        sFiltroColab = sFiltroColab & "'" & Replace(Trim(Strings.Left(lstLotacao.List(a), 17)), "'", "''") & "',"
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                sFiltro = sFiltro & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sFiltroColab & ")"
            End If

            '- Cargo

            sFiltroColab = ""
            If LstCargo.SelCount > 0 And LstCargo.SelCount <> LstCargo.ListCount Then
                For a = 0 To LstCargo.ListCount - 1
                    If LstCargo.Selected(a) Then
                        sFiltroColab = sFiltroColab & "'" & Replace(Trim(Strings.Left(LstCargo.List(a), 8)), "'", "''") & "',"
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                sFiltro = sFiltro & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sFiltroColab & ")"
            End If

            '- Supervisor
            sFiltroColab = ""
            If LstSuperv.SelCount > 0 And LstSuperv.SelCount <> LstSuperv.ListCount Then
                For a = 0 To LstSuperv.ListCount - 1
                    If LstSuperv.Selected(a) Then
                        sFiltroColab = sFiltroColab & Trim(Strings.Right(LstSuperv.List(a), 8)) & ","
                    End If
                Next
                sFiltroColab = Strings.Left(sFiltroColab, VB6Methods.Len6(sFiltroColab) - 1)
                sFiltro = sFiltro & " AND PESSOA_FUNC.pfuCodPessoaSuperv IN (" & sFiltroColab & ")"
            End If

        End If

        Sql = "select CPA_MOVIMENTO_APURADO.* "

        ' With a nonzero GrupoRubricaBH, rubrics are chosen through grupamento_rubrica rows of
        ' that group instead of the parameter lists, and each row's factors come with it.
        If L_LIB.oRegParam.GrupoRubricaBH <> 0 Then
            Sql = Sql & ", grrcodsubgrupo, grrFatorMultipl, grrFatorDivisao"
        End If

        Sql = Sql & " from CPA_MOVIMENTO_APURADO, MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC"

        If L_LIB.oRegParam.GrupoRubricaBH <> 0 Then
            Sql = Sql & ", grupamento_rubrica"
        End If

        Sql = Sql & " Where CodPessoa = mteCodPessoa"
        Sql = Sql & " and mteCodPessoa = pffCodPessoa"
        Sql = Sql & " and mteCodPessoa = pfuCodPessoa"
        Sql = Sql & " and Competencia = " & mskCompet.Text
        Sql = Sql & " and mteCodempresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"

        If L_LIB.oRegParam.GrupoRubricaBH = 0 Then
            Sql = Sql & " and (CodRubrica in (" & L_LIB.oRegParam.BcoHorasAtualNeg & ")"
            Sql = Sql & " or CodRubrica in (" & L_LIB.oRegParam.BcoHorasAtualPos & ")"

            If L_LIB.oRegParam.HorasCompAtualNeg <> "" Then
                Sql = Sql & " or CodRubrica in (" & L_LIB.oRegParam.HorasCompAtualNeg & ")"
            End If

            If L_LIB.oRegParam.HorasCompAtualPos <> "" Then
                Sql = Sql & " or CodRubrica in (" & L_LIB.oRegParam.HorasCompAtualPos & ")"
            End If

            Sql = Sql & ")"
        Else
            Sql = Sql & " and CodRubrica = grrCodigoRubrica"
            Sql = Sql & " and grrCodGrupo = " & L_LIB.oRegParam.GrupoRubricaBH
            ' Subgroups 1 to 4 feed AtualNeg, AtualPos, HCAtualNeg and HCAtualPos in that order,
            ' through a, p1, b and p2 below.
            Sql = Sql & " and grrcodsubgrupo in (1,2,3,4)"
        End If

        If lCodPessoa > 0 Then
            Sql = Sql & " and CodPessoa = " & lCodPessoa
        Else
            Sql = Sql & sFiltro
        End If

        Sql = Sql & " Order by CodPessoa"

        rsImprime = HSIS.BDConexao.Execute(Sql, , 0)

        If Not rsImprime.EOF Then
            Do While Not rsImprime.EOF
                a = 0
                b = 0
                p1 = 0
                p2 = 0
                sColab = rsImprime.Fields.Item("CodPessoa").Value
                ' For CST0205 the totals come from a Select Case and the generic loop is skipped,
                ' so p2 stays 0 and HCAtualPos is written as 0.
                If HSIS.CustomID = "CST0205" Then
                    Do While sColab = rsImprime.Fields.Item("CodPessoa").Value
                        Select Case rsImprime.Fields.Item("CodRubrica").Value
                            ' A Case matches only when the whole parameter string equals the
                            ' rubric code, and the first matching Case wins. Negative values are
                            ' assigned, so the last matching row counts, while both positive kinds
                            ' add into p1.
                            Case L_LIB.oRegParam.BcoHorasAtualNeg
                                a = fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                            Case L_LIB.oRegParam.BcoHorasAtualPos
                                p1 = p1 + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                            Case L_LIB.oRegParam.HorasCompAtualNeg
                                b = fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                            Case L_LIB.oRegParam.HorasCompAtualPos
                                p1 = p1 + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                        End Select

                        rsImprime.MoveNext()
                        If rsImprime.EOF Then Exit Do
                    Loop
                    GoTo salvar
                End If

                ' Apurado references hold hours and minutes after the decimal point, which
                ' fConvHoras2Min converts, so 7.30 becomes 450 minutes.
                Do While sColab = rsImprime.Fields.Item("CodPessoa").Value
                    If L_LIB.oRegParam.GrupoRubricaBH = 0 Then
                        If fRubricaNaLista(L_LIB.oRegParam.BcoHorasAtualNeg, rsImprime.Fields.Item("CodRubrica").Value) Then
                            a = a + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                        End If

                        If fRubricaNaLista(L_LIB.oRegParam.BcoHorasAtualPos, rsImprime.Fields.Item("CodRubrica").Value) Then
                            p1 = p1 + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                        End If

                        If fRubricaNaLista(L_LIB.oRegParam.HorasCompAtualNeg, rsImprime.Fields.Item("CodRubrica").Value) Then
                            b = b + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                        End If

                        If fRubricaNaLista(L_LIB.oRegParam.HorasCompAtualPos, rsImprime.Fields.Item("CodRubrica").Value) Then
                            p2 = p2 + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor(rsImprime.Fields.Item("Referencia").Value))
                        End If
                    Else
                        If rsImprime.Fields.Item("grrcodsubgrupo").Value = 1 Then
                            ' Each reference is scaled before conversion. For example 2.30 with
                            ' factors 2 and 1 gives 4.60, which becomes 4 × 60 + 60 = 300 minutes.
                            a = a + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor((rsImprime.Fields.Item("Referencia").Value * rsImprime.Fields.Item("grrFatorMultipl").Value) / rsImprime.Fields.Item("grrFatorDivisao").Value))
                        End If

                        If rsImprime.Fields.Item("grrcodsubgrupo").Value = 2 Then
                            p1 = p1 + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor((rsImprime.Fields.Item("Referencia").Value * rsImprime.Fields.Item("grrFatorMultipl").Value) / rsImprime.Fields.Item("grrFatorDivisao").Value))
                        End If

                        If rsImprime.Fields.Item("grrcodsubgrupo").Value = 3 Then
                            b = b + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor((rsImprime.Fields.Item("Referencia").Value * rsImprime.Fields.Item("grrFatorMultipl").Value) / rsImprime.Fields.Item("grrFatorDivisao").Value))
                        End If

                        If rsImprime.Fields.Item("grrcodsubgrupo").Value = 4 Then
                            p2 = p2 + fConvHoras2Min(CR77Lib.oLib.CR_fFormataValor((rsImprime.Fields.Item("Referencia").Value * rsImprime.Fields.Item("grrFatorMultipl").Value) / rsImprime.Fields.Item("grrFatorDivisao").Value))
                        End If

                    End If

                    rsImprime.MoveNext()
                    If rsImprime.EOF Then Exit Do
                Loop

salvar:
                ' A person already inserted in phase one gets the four phase-two columns updated.
                ' A person found only in the movement table gets a new row with just those
                ' columns.
                Sql = "SELECT * FROM CPA_BANCO_HORAS "
                Sql = Sql & " where NroEstacao = " & HSIS.NroEstacao
                Sql = Sql & " and Competencia = " & mskCompet.Text
                Sql = Sql & " and CodPessoa = " & sColab

                rsUpdate = HSIS.BDConexao.Execute(Sql, , 0)

                If rsUpdate.EOF Then
                    Sql = "Insert into CPA_BANCO_HORAS (NroEstacao,CodPessoa,Competencia,AtualNeg,AtualPos,HCAtualNeg,HCAtualPos)"
                    Sql = Sql & " values (" & HSIS.NroEstacao & "," & sColab & "," & mskCompet.Text & "," & a & "," & p1 & "," & b & "," & p2 & ")"
                Else
                    Sql = "Update CPA_BANCO_HORAS set AtualNeg = " & a
                    Sql = Sql & ", AtualPos = " & p1
                    Sql = Sql & ", HCAtualNeg = " & b
                    Sql = Sql & ", HCAtualPos = " & p2
                    Sql = Sql & " where NroEstacao = " & HSIS.NroEstacao
                    Sql = Sql & " and Competencia = " & mskCompet.Text
                    Sql = Sql & " and CodPessoa = " & sColab
                End If
                rsUpdate.Close()
                HSIS.BDConexao.Execute(Sql)

            Loop
        End If

continuawh:

        ' A fresh report manager is created on each print, so formulas from an earlier print are
        ' not reused.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Banco de Horas")

        ' bQuebra becomes the array position of the first checked break option, using the order
        ' set in InitializeComponents.
        For a = 0 To optQbr.Count - 1
            If optQbr.Item(a).Value = True Then
                bQuebra = a
                Exit For
            End If
        Next

        Report1.SetFormula("Quebra = " & bQuebra, 0)
        ' The report gets the competence as shown in the masked box, with its slash, while every
        ' SQL statement uses the raw Text.
        Report1.SetFormula("Competencia='" & mskCompet.FormattedText & "'", 1)
        If HSIS.CustomID = "CST0167" Then
            ' CST0167 uses its own report file name and every other installation uses the default
            ' one.
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptobchr2_o.rpt", True, 0)
        Else
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptobchr_o.rpt", True, 0)
        End If

        ' Restricting the report to this station's NroEstacao and competence matches the rows
        ' deleted and rebuilt above.
        sFormula = "{CPA_BANCO_HORAS.NROESTACAO} = " & HSIS.NroEstacao
        sFormula = sFormula & " and {CPA_BANCO_HORAS.COMPETENCIA} = " & mskCompet.Text
        Report1.SelectionFormula = sFormula

        ' Action(1) returning False means the report did not run, and the manager's own code and
        ' message are shown.
        If Not Report1.Action(1) Then

            Retorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)

        End If

L3:
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

ErrorHandler:
        ' When CR_ExibeErros returns 5, execution continues after the failing statement. Otherwise
        ' it resumes at L3, which restores the pointer and exits.
        Retorno = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
        If Retorno = 5 Then Resume Next
        Resume L3
        Resume

    End Sub

    ''' <summary>
    ''' Converts hours with a decimal fraction to minutes, rounding the fraction to hundredths
    ''' first. For example 7.50 gives 420 + 30 = 450, and 7.33 gives 420 + 19.8, rounded to 440.
    ''' </summary>
    Public Function fConvCents2Min(ByVal pValor As Double) As Integer

        Dim i As Integer
        Dim j As Integer

        ' Int rounds down, so the fraction is never negative. For example -1.5 gives -2 hours plus
        ' 30 minutes, which is -90.
        i = Int(pValor)
        j = VB6Methods.Format6(100 * VB6Methods.Format6(pValor - i, "##0.00"), "##0")

        fConvCents2Min = (i * 60) + VB6Methods.Format6(j / 100 * 60, "0")

    End Function

    ''' <summary>
    ''' Reads the two decimals as minutes, not as hundredths: 7.30 gives 7 × 60 + 30 = 450. Fix
    ''' rounds toward zero, so -1.50 gives -60 - 50 = -110. The result must fit in a Short, which
    ''' caps it at 32767 minutes.
    ''' </summary>
    Public Function fConvHoras2Min(ByVal pValor As Double) As Short

        Dim i As Short
        Dim j As Short

        i = Fix(pValor)
        j = 100 * VB6Methods.Format6(pValor - i, "##0.00")

        fConvHoras2Min = (i * 60) + j

    End Function


    ''' <summary>
    ''' Splits the list on commas, trims each item and strips single quotes before comparing it with
    ''' the trimmed code. For example "101, '102',103" matches 102 but not 10.
    ''' </summary>
    Private Function fRubricaNaLista(ByVal sLista As String, ByVal vCodigo As Object) As Boolean
        Dim sItem As String
        For Each sItem In Split(sLista, ",")
            If Replace(Trim(sItem), "'", "") = Trim(CStr(vCodigo)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Index is not used. Calling SSTab_Click reloads lstColab in the new order, but only while tab
    ''' 4 is the current tab.
    ''' </summary>
    Private Sub opOrdem_Click(ByRef Index As Short)

        SSTab_Click(3)

    End Sub

    ''' <summary>
    ''' On tab 4, reloads lstColab with people who have an occurrence code above 1 in the typed
    ''' competence. It applies lCodPessoa and the lotação, cargo and supervisor filters, but not
    ''' lstFilial. A validation result of 1 shows message 535, and opOrdem(0) sorts by name,
    ''' otherwise by external registration.
    ''' </summary>
    Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click
        On Error GoTo ErrorHandler
2000:   Dim oQ As ADODB.Recordset
3000:   Dim a As Object = Nothing
4000:   Dim sSql As String = ""
5000:   Dim sTemp As String = ""
6000:   Dim MsgErr As Short
7000:   Dim oColab As New o77PessoaPto

9000:   If SSTab.Tab = 4 Then

11000:      lstColab.Clear()

13000:      If oLib.CR_fValidaCompetencia(mskCompet.FormattedText) = 1 Then
14000:          oErr.CR_Msg(535, 16, "Crítica")
15000:          mskCompet.SetFocus()
16000:          Exit Sub
17000:
            End If

19000:      sSql = "select distinct codpessoa, mteNroMatrExterno, mteNomeExtenso "
20000:      sSql = sSql & " from CPA_OCORRENCIA_PONTO, PESSOA_FUNC, PESSOA_FIS_FUNC, MATRICULA_EXTERNA"
21000:      sSql = sSql & " Where CodPessoa = pfuCodPessoa"
22000:      sSql = sSql & " and CodPessoa = pffCodPessoa"
23000:      sSql = sSql & " and CodPessoa = mteCodPessoa"
24000:      sSql = sSql & " and competencia=" & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
25000:      sSql = sSql & " and CodOcorrencia>1"

26000:      If lCodPessoa <> 0 Then
27000:          sSql = sSql & " and CodPessoa = " & lCodPessoa
28000:
            End If

            '- Lotação
30000:      sTemp = ""
31000:      If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
32000:          For a = 0 To lstLotacao.ListCount - 1
33000:              If lstLotacao.Selected(a) Then
34000:                  sTemp = sTemp & "'" & Replace(Trim(Strings.Left(lstLotacao.List(a), 17)), "'", "''") & "',"
35000:
                    End If
36000:
                Next
37000:          sTemp = Strings.Left(sTemp, VB6Methods.Len6(sTemp) - 1)
38000:          sSql = sSql & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sTemp & ")"
39000:
            End If

            '- Cargo
41000:      sTemp = ""
42000:      If LstCargo.SelCount > 0 And LstCargo.SelCount <> LstCargo.ListCount Then
43000:          For a = 0 To LstCargo.ListCount - 1
44000:              If LstCargo.Selected(a) Then
45000:                  sTemp = sTemp & "'" & Replace(Trim(Strings.Left(LstCargo.List(a), 8)), "'", "''") & "',"
46000:
                    End If
47000:
                Next
48000:          sTemp = Strings.Left(sTemp, VB6Methods.Len6(sTemp) - 1)
49000:          sSql = sSql & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sTemp & ")"
50000:
            End If

            '- Supervisor
52000:      sTemp = ""
53000:      If LstSuperv.SelCount > 0 And LstSuperv.SelCount <> LstSuperv.ListCount Then
54000:          For a = 0 To LstSuperv.ListCount - 1
55000:              If LstSuperv.Selected(a) Then
56000:                  sTemp = sTemp & Trim(Strings.Right(LstSuperv.List(a), 8)) & ","
57000:
                    End If
58000:
                Next
59000:          sTemp = Strings.Left(sTemp, VB6Methods.Len6(sTemp) - 1)
60000:          sSql = sSql & " AND PESSOA_FUNC.pfuCodPessoaSuperv IN (" & sTemp & ")"
61000:
            End If

63000:      If opOrdem(0).Value = True Then
64000:          sSql = sSql & " order by mteNomeExtenso"
65000:
            Else
66000:          sSql = sSql & " order by mteNroMatrExterno"
67000:
            End If

69000:      oQ = HSIS.BDConexao.Execute(sSql, , 0)

71000:      If oQ.EOF Then
72000:          VB6Methods.MsgBox6("Nenhum colaborador selecionado", MsgBoxStyle.Information, "AVISO")
                ' The recordset is closed before leaving when no collaborator matched, and
                ' lstColab stays empty because it was cleared first.
                oQ.Close()
73000:          Exit Sub
74000:
            End If

76000:      Do While Not oQ.EOF
77000:          lstColab.AddItem(Strings.Left(oQ.Fields.Item("mteNroMatrExterno").Value & Space(8), 8) & " - " & Strings.Left(oQ.Fields.Item("mteNomeExtenso").Value & Space(100), 100) & oQ.Fields.Item("CodPessoa").Value)
78000:          oQ.MoveNext()
79000:
            Loop
            ' Each item uses the same fixed 111-character prefix as the supervisor list, so
            ' sImprime can read the trailing person code from the last eight characters.
            oQ.Close()
L2:
80000:      Exit Sub
81000:
' Shows the error together with Erl, the last numeric label reached, and resumes at L2 to leave
' the handler.
ErrorHandler:
82000:      Call CR_s77ExibeMsg(Err, "SSTab_Click: " & Erl)
83000:      Resume L2
84000:      Resume
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes AtualNeg and AtualPos into this station's CPA_BANCO_HORAS rows from payroll rubrics
    ''' of mskCompet, updating a row when it exists and inserting one otherwise. It uses the same
    ''' collaborator, lstFilial, lstLotacao and LstCargo filtering as sImprime, but has no
    ''' supervisor filter.
    ''' </summary>
    Public Sub sGeraCyrevo()
        Dim sSql As String
        Dim a, b As Integer
        Dim sFilial As String
        Dim sColab As String
        Dim x As Int32
        Dim y As Integer
        Dim z As Integer
        Dim rs As ADODB.Recordset
        Dim rsExiste As ADODB.Recordset
        Dim bNovo As Boolean

        sFilial = ""
        sColab = ""

        sSql = ""

        'Filtro de colaboradores selecionados 
        If lstColab.SelCount > 0 And lstColab.SelCount <> lstColab.ListCount Then
            For a = 0 To lstColab.ListCount - 1
                If lstColab.Selected(a) Then
                    sColab = sColab & Trim(Strings.Right(lstColab.List(a), 8)) & ","
                End If
            Next
            sColab = Strings.Left(sColab, VB6Methods.Len6(sColab) - 1)
            sFilial = sFilial & " AND fihCodPessoa IN (" & sColab & ")"

        Else
            sColab = ""
            '- Filial
            If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.ListCount Then
                For a = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(a) Then
                        sColab = sColab & Val(Strings.Left(lstFilial.List(a), 4)) & ","
                    End If
                Next
                sColab = Strings.Left(sColab, VB6Methods.Len6(sColab) - 1)
                sFilial = sFilial & " AND fihNroFilial IN (" & sColab & ")"
            End If

            '- Lotação
            sColab = ""
            If lstLotacao.SelCount > 0 And lstLotacao.SelCount <> lstLotacao.ListCount Then
                For a = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(a) Then
                        sColab = sColab & "'" & Replace(Trim(Strings.Left(lstLotacao.List(a), 17)), "'", "''") & "',"
                    End If
                Next
                sColab = Strings.Left(sColab, VB6Methods.Len6(sColab) - 1)
                sFilial = sFilial & " AND fihCodLotacao IN (" & sColab & ")"
            End If

            '- Cargo

            sColab = ""
            If LstCargo.SelCount > 0 And LstCargo.SelCount <> LstCargo.ListCount Then
                For a = 0 To LstCargo.ListCount - 1
                    If LstCargo.Selected(a) Then
                        sColab = sColab & "'" & Replace(Trim(Strings.Left(LstCargo.List(a), 8)), "'", "''") & "',"
                    End If
                Next
                sColab = Strings.Left(sColab, VB6Methods.Len6(sColab) - 1)
                sFilial = sFilial & " AND fihCodCargo IN (" & sColab & ")"
            End If

        End If

        ' Unlike sImprime, this query has no PESSOA_FUNC join and uses mskCompet instead of
        ' mskCompetFolha as the payroll competence.
        sSql = "select finCodPessoa, finCodigoRubrica, finValorReferencia from FICHAFINANC_HEADER, FICHAFINANC_DETALHE "
        sSql = sSql & " Where fihCodPessoa = finCodPessoa"
        sSql = sSql & " and fihTipoFolha  = finTipoFolha"
        sSql = sSql & " and fihTipoFolhaSecund = finTipoFolhaSecund"
        sSql = sSql & " and fihDataCompet = finDataCompet"
        sSql = sSql & " and fihDtInicVigencia = finDtInicVigencia"
        sSql = sSql & " and fihCaracFolha  = finCaracFolha"
        sSql = sSql & " and fihCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSql = sSql & " and fihTipoFolhaSecund = '" & Replace(Strings.Left(L_LIB.oRegParam.BcoHorasFolha, 4), "'", "''") & "'"
        sSql = sSql & " and fihDataCompet = " & mskCompet.Text

        ' Each parameter is compared as one value with =, so it must hold a single rubric code
        ' here.
        sSql = sSql & " and (finCodigoRubrica = " & L_LIB.oRegParam.BcoHorasAtualNeg
        sSql = sSql & " or finCodigoRubrica = " & L_LIB.oRegParam.BcoHorasAtualPos
        sSql = sSql & ")"

        If lCodPessoa > 0 Then
            sSql = sSql & " AND fihCodPessoa = " & lCodPessoa
        Else
            sSql = sSql & sFilial
        End If

        sSql = sSql & " Order by fihCodPessoa"

        rs = HSIS.BDConexao.Execute(sSql, , 0)

        If Not rs.EOF Then
            Do While Not rs.EOF
                x = 0
                y = 0
                z = rs.Fields.Item("finCodPessoa").Value
                Do While z = rs.Fields.Item("finCodPessoa").Value
                    ' Values are assigned, not added, so for a person with several rows of the
                    ' same rubric the last row read wins.
                    Select Case rs.Fields.Item("finCodigoRubrica").Value
                        Case L_LIB.oRegParam.BcoHorasAtualNeg
                            x = fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rs.Fields.Item("finValorReferencia").Value))
                        Case L_LIB.oRegParam.BcoHorasAtualPos
                            y = fConvCents2Min(CR77Lib.oLib.CR_fFormataValor(rs.Fields.Item("finValorReferencia").Value))
                    End Select

                    rs.MoveNext()
                    If rs.EOF Then
                        Exit Do
                    End If
                Loop

                sSql = "SELECT * FROM CPA_BANCO_HORAS "
                sSql = sSql & " where NroEstacao = " & HSIS.NroEstacao
                sSql = sSql & " and Competencia = " & mskCompet.Text
                sSql = sSql & " and CodPessoa = " & z

                rsExiste = HSIS.BDConexao.Execute(sSql, , 0)
                ' The existence result is read before the recordset is closed, so it can't be lost
                ' when closing.
                bNovo = rsExiste.EOF
                rsExiste.Close()
                If bNovo Then
                    sSql = "Insert into CPA_BANCO_HORAS (NroEstacao,CodPessoa,Competencia,AtualNeg,AtualPos)"
                    sSql = sSql & " values (" & HSIS.NroEstacao & "," & z & "," & mskCompet.Text & "," & x & "," & y & ")"
                Else
                    sSql = "Update CPA_BANCO_HORAS set AtualNeg = " & x
                    sSql = sSql & ", AtualPos = " & y
                    sSql = sSql & " where NroEstacao = " & HSIS.NroEstacao
                    sSql = sSql & " and Competencia = " & mskCompet.Text
                    sSql = sSql & " and CodPessoa = " & z
                End If
                HSIS.BDConexao.Execute(sSql)

            Loop
        End If
        rs.Close()

    End Sub

    ''' <summary>
    ''' Fills LstSuperv with the distinct supervisors of the company's people, leaving out those
    ''' whose mteUltSituacao is '3', ordered by name.
    ''' </summary>
    Public Sub sListaSuperv()
        Dim rsListaSuperv As ADODB.Recordset
        Dim Sql As String

        Sql = "select distinct pfuCodPessoaSuperv, mteNomeExtenso, mteNroMatrExterno "
        Sql = Sql & " from PESSOA_FUNC, MATRICULA_EXTERNA "
        Sql = Sql & " Where mteCodPessoa = pfuCodPessoaSuperv"
        Sql = Sql & " and mteUltSituacao<>'3'"
        Sql = Sql & " and mteCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        Sql = Sql & " order by mteNomeExtenso"

        rsListaSuperv = HSIS.BDConexao.Execute(Sql, , 0)

        LstSuperv.Clear()

        Do While Not rsListaSuperv.EOF
            ' Items use the collaborator layout, so the filter builders read pfuCodPessoaSuperv
            ' back from the trimmed last eight characters.
            LstSuperv.AddItem(Strings.Left(rsListaSuperv.Fields.Item("mteNroMatrExterno").Value & Space(8), 8) & " - " & Strings.Left(rsListaSuperv.Fields.Item("mteNomeExtenso").Value & Space(100), 100) & rsListaSuperv.Fields.Item("pfuCodPessoaSuperv").Value)
            rsListaSuperv.MoveNext()
        Loop
        rsListaSuperv.Close()

    End Sub
End Class
