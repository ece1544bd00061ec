' Event handlers for a report-selection form. Form_Load fills the branch, lotacao, supervisor,
' cargo and schedule lists from the database, and it stops early by unloading the form if the
' CRMATR1 picker cannot start. Each list has paired buttons that select or clear every item. The
' collaborator picker builds a person-code list in the shared L_Main.P_sListaCodPessoa and shows
' the matching registration numbers in txColabs. cmdLimpaColab resets both, and Form_Unload calls
' it so the shared list does not outlive the form. sBuscaJornada reads the first-cycle shift times
' stored for a PIS number and start date.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class F77RelEspelhoPontoNew
    Inherits VBLibrary.VB6Form

    Public WithEvents Command6 As VBLibrary.VB6CommandButton
    Public WithEvents lstColab As VBLibrary.VB6ListBox
    Public WithEvents Frame3 As VBLibrary.VB6Frame

    ''' <summary>
    ''' Rebuilds LstCargo from oCargo using the same query setup as Form_Load, with only Habilitado
    ''' following the checkbox. MontaSet opens the set, and the loop reads rows while Retorno stays
    ''' 0, with LeProximo moving to the next row.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click
        With oCargo
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' A checked box gives 0 and an unchecked one gives 1. Form_Load always starts with 0.
            .Habilitado = If(Check1.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
            .MontaSet()
            LstCargo.Clear()

            Do While oCargo.Retorno = 0
                ' Codes are padded or cut to 8 characters so the " - " separator lines up. For
                ' example, code "12" becomes "12      - " followed by the denomination.
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With
    End Sub

    Private Sub chkColunar_Click() Handles chkColunar.Click

        ' chkCentesimal is offered only when chkColunar is checked and the second opApuracao
        ' option is chosen.
        If chkColunar.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And opApuracao.Item(1).Value Then
            chkCentesimal.Visible = True
        Else
            chkCentesimal.Visible = False
            ' Unchecking chkCentesimal while hiding it means a hidden box never keeps a checked
            ' value into the report.
            chkCentesimal.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        End If

    End Sub

    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
        With oLot
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            ' A checked box sets LotAtiva to 0 and an unchecked one sets it to 1. The list is then
            ' rebuilt through the cr0Lotacao set.
            .LotAtiva = If(chkDesabilitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()

            Do While oLot.Retorno = 0
                ' Lotacao codes are padded or cut to 17 characters, the same width sListaLotacao
                ' uses in its unrestricted branch.
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

    End Sub

    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim i As Short
        ' The list stays hidden while every item is toggled, then is shown again. The loop counter
        ' is Short, so lists over 32767 items would overflow. The other select/clear buttons below
        ' follow the same pattern.
        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = False
        Next
        lstLotacao.Visible = True

    End Sub

    ''' <summary>
    ''' Resets all three parts of the collaborator selection together: the visible registration
    ''' numbers, the shared person-code list and the CRMATR1 picker. Form_Unload calls this handler
    ''' too.
    ''' </summary>
    Private Sub cmdLimpaColab_Click() Handles cmdLimpaColab.Click

        txColabs.Text = ""
        L_Main.P_sListaCodPessoa = ""
        CRMATR1.CR_Reset()

    End Sub

    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim i As Short
        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = True
        Next
        lstLotacao.Visible = True
    End Sub

    Private Sub Command1_Click() Handles Command1.Click
        Dim i As Short
        LstCargo.Visible = False
        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = True
        Next
        LstCargo.Visible = True
    End Sub

    Private Sub Command10_Click() Handles Command10.Click
        Dim i As Short
        LstSuperv.Visible = False
        For i = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(i) = False
        Next
        LstSuperv.Visible = True
    End Sub

    Private Sub Command2_Click() Handles Command2.Click
        Dim i As Short
        LstCargo.Visible = False
        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = False
        Next
        LstCargo.Visible = True
    End Sub

    Private Sub Command3_Click() Handles Command3.Click
        Dim i As Short
        lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = True
        Next
        lstFilial.Visible = True
    End Sub

    Private Sub Command4_Click() Handles Command4.Click
        Dim i As Short
        lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next
        lstFilial.Visible = True
    End Sub

    Private Sub Command5_Click() Handles Command5.Click
        Dim i As Short
        lstColab.Visible = False
        For i = 0 To lstColab.ListCount - 1
            lstColab.Selected(i) = False
        Next
        lstColab.Visible = True
    End Sub

    Private Sub Command6_Click() Handles Command6.Click
        Dim i As Short
        lstColab.Visible = False
        For i = 0 To lstColab.ListCount - 1
            lstColab.Selected(i) = True
        Next
        lstColab.Visible = True
    End Sub

    Private Sub Command7_Click() Handles Command7.Click
        Dim i As Short
        LstHorario.Visible = False
        For i = 0 To LstHorario.ListCount - 1
            LstHorario.Selected(i) = False
        Next
        LstHorario.Visible = True
    End Sub

    Private Sub Command8_Click() Handles Command8.Click
        Dim i As Short
        LstHorario.Visible = False
        For i = 0 To LstHorario.ListCount - 1
            LstHorario.Selected(i) = True
        Next
        LstHorario.Visible = True
    End Sub

    Private Sub Command9_Click() Handles Command9.Click
        Dim i As Short
        LstSuperv.Visible = False
        For i = 0 To LstSuperv.ListCount - 1
            LstSuperv.Selected(i) = True
        Next
        LstSuperv.Visible = True
    End Sub

    ''' <summary>
    ''' Forwards picker errors to CR_ExibeErros with style 16 and a fixed caption. The returned
    ''' value is kept in iRet.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)
        Dim iRet As Short
        iRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' Appends the person the picker returns to the shared list. Two picks of codes 123 and 456
    ''' give "%123,%456" in L_Main.P_sListaCodPessoa, and txColabs shows both registration numbers
    ''' separated by ", ". When Status is False, nothing is appended.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        On Error GoTo Erro_CRMATR1_Resposta

        If Status Then
            ' lCodPessoa keeps a code only while exactly one person is in the list. A second pick
            ' or a failed pick sets it back to 0.
            lCodPessoa = CRMATR1.CR_oCodPessoa

            ' An empty list means this is the first pick, so no comma is added before the "%"
            ' prefix.
            If L_Main.P_sListaCodPessoa = "" Then
                L_Main.P_sListaCodPessoa = L_Main.P_sListaCodPessoa & "%" & CRMATR1.CR_oCodPessoa
                txColabs.AppendText(CRMATR1.CR_oMatricula)
            Else
                L_Main.P_sListaCodPessoa = L_Main.P_sListaCodPessoa & ",%" & CRMATR1.CR_oCodPessoa
                txColabs.AppendText(", " & CRMATR1.CR_oMatricula)
                lCodPessoa = 0
            End If
        Else
            lCodPessoa = 0
        End If

        ' Restores the arrow pointer once the answer has been processed.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
Saida_CRMATR1_Resposta:
        Exit Sub

Erro_CRMATR1_Resposta:
        ' When CR_TrataErros returns 5, execution continues after the failing line. Any other
        ' result leaves the handler.
        Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, Nothing, "Sub: CRMATR1_Resposta")
            Case 5
                Resume Next
            Case Else
                Resume Saida_CRMATR1_Resposta
        End Select
    End Sub

    ''' <summary>
    ''' Toolbar buttons are told apart by Key: "SAI" unloads the form and "IMPRIME" runs sImprime.
    ''' On Error Resume Next means any error raised here is ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        Dim oCHor As o77CadHorario
        Dim o As o77Horario

        ' Order matters below. The picker must start before any list is filled, because a failed
        ' start unloads the form and skips the rest.
        CR77Lib.setaHelpContextID(Me)

        oCHor = New o77CadHorario
        o = New o77Horario

        Me.Icon = CR77LibView.FMDI.Icon

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        sUsrPrivInd = L_LIB.A_Priv.RELIMGCP

        Me.Top = 50
        Me.Left = 50

        SSTab.Tab = 0
        optQbr.Item(1).Value = True

        ' Option 0 of optAbrangencia is enabled only when CR_Restricao is 0. fVerificaParametros
        ' further down can still disable it.
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optAbrangencia.Item(0).Enabled = True
        Else
            optAbrangencia.Item(0).Enabled = False
        End If

        ' Configures the shared MATRIC settings before CR_fStartMATRIC binds them to CRMATR1, so
        ' these values must be set first.
        With CRLibMatric.MATRIC
            .Candidato = 0
            .Cadastro = 0
            .Pessoa = 0
            .Situacao = 2
            .PermiteSelecao = True
        End With
        If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If

        sListaFilial()
        sListaLotacao()
        sListaSuperv()

        ' Loads cargos with Habilitado 0, the same value Check1 produces when checked.
        With oCargo
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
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

        With oCHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .BDConexao = CR77LibLogin.HSIS.BDConexao
            LstHorario.Clear()
            .Carrega(CR77Lib.P_EmpHorar, "", "")
            ' Horarios is checked for Nothing before iterating, so an empty load leaves LstHorario
            ' empty.
            If Not .Horarios Is Nothing Then
                For Each o In .Horarios
                    LstHorario.AddItem(Strings.Left(o.CodHorario & Space(8), 8) & " - " & o.DescrHorario)
                Next
            End If
        End With

        L_LIB.sGeraTabDetalhe(0)

        If L_LIB.fVerificaParametros() Then
            optAbrangencia.Item(0).Enabled = False
        End If

        ' Format6 with "@@@@/@@" puts a slash after the fourth character. For example, "123456" is
        ' shown as "1234/56".
        mskCompet.Text = VBLibrary.VB6Methods.Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@", 0, 0)
        ' Calls the report-type handler with index 0 so the controls that depend on it match the
        ' starting selection.
        opTipoRelat_Click(0)

    End Sub

    ''' <summary>
    ''' Lists each distinct supervisor referenced in PESSOA_FUNC, excluding registrations whose
    ''' mteUltSituacao is '3', sorted by name. This routine has no error handler, so a database
    ''' failure reaches the caller.
    ''' </summary>
    Public Sub sListaSuperv()
        Dim rs As Recordset
        Dim sSql As String

        sSql = "select distinct pfuCodPessoaSuperv, mteNomeExtenso, mteNroMatrExterno "
        sSql = sSql & " from PESSOA_FUNC, MATRICULA_EXTERNA "
        sSql = sSql & " Where mteCodPessoa = pfuCodPessoaSuperv"
        sSql = sSql & " and mteUltSituacao<>'3'"
        ' Single quotes are doubled so that a quote inside the company code cannot end the SQL
        ' literal early.
        sSql = sSql & " and mteCodEmpresa ='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        sSql = sSql & " order by mteNomeExtenso"

        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
        LstSuperv.Clear()

        Do While Not rs.EOF
            ' Each item is the registration number padded to 8 characters, then " - ", then the
            ' name padded to 100 characters, then the supervisor person code. The code therefore
            ' always starts at character 112 of the item.
            LstSuperv.AddItem(Strings.Left(rs.Fields("mteNroMatrExterno").Value & Space(8), 8) & " - " & Strings.Left(rs.Fields("mteNomeExtenso").Value & Space(100), 100) & rs.Fields("pfuCodPessoaSuperv").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        rs = Nothing
    End Sub

    ''' <summary>
    ''' Fills lstLotacao with enabled lotacoes, meaning lotHabilitado is 0 or Null. A user with
    ''' UsrNivel above 0 and restriction type 3 sees only the lotacoes linked through
    ''' SIS_PERFIL_LOTACAO to their own profiles, ordered by branch. Everyone else sees all lotacoes
    ''' of P_EmpLotac.
    ''' </summary>
    Private Sub sListaLotacao()
        Dim sSql As String
        Dim rs As Recordset
        Dim iRet As Short

        On Error GoTo Erro_Carrega_Lotacao

        sSql = "SELECT DISTINCT L.lotCodlotacao, L.lotDenominacao "

        lstLotacao.Clear()

        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao = 3 Then
            sSql = sSql & " , PL.NroFilial FROM LOTACAO L, SIS_PERFIL_LOTACAO PL"
            sSql = sSql & " WHERE L.lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
            sSql = sSql & " AND PL.CodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
            sSql = sSql & " AND L.lotCodlotacao = PL.CodLotacao"
            sSql = sSql & " AND (L.lotHabilitado = 0 OR L.lotHabilitado Is Null) "
            sSql = sSql & " AND PL.CodPerfil IN "
            sSql = sSql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            ' The user name is upper-cased before it is compared with CodUsuario.
            sSql = sSql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
            sSql = sSql & " ORDER BY PL.NroFilial, L.lotCodlotacao"
        Else
            sSql = sSql & " FROM LOTACAO L"
            sSql = sSql & " WHERE L.lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
            sSql = sSql & " AND (L.lotHabilitado = 0 OR L.lotHabilitado Is Null) "
            sSql = sSql & " ORDER BY L.lotCodlotacao"
        End If
        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)

        Do While Not rs.EOF
            ' This repeats the query-branch test. NroFilial exists only in the restricted query,
            ' so the two tests must stay identical.
            If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao = 3 Then
                ' Restricted items begin with the branch number padded to four digits. Branch 7,
                ' for example, gives "0007 - " followed by the code padded to 17 characters.
                lstLotacao.AddItem(Strings.Right("0000" & rs.Fields("NroFilial").Value, 4) & " - " & Strings.Left(rs.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & rs.Fields("lotDenominacao").Value)
                rs.MoveNext()
            Else
                lstLotacao.AddItem(Strings.Left(rs.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & rs.Fields("lotDenominacao").Value)
                rs.MoveNext()
            End If
        Loop

Terminou_Carrega_Lotacao:
        ' rs can be Nothing here if Execute failed, so it is closed only when it was actually
        ' opened.
        If Not rs Is Nothing Then rs.Close()
        rs = Nothing
        Exit Sub

Erro_Carrega_Lotacao:
        iRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, Nothing, "Carrega Lotacao")
        Select Case iRet
            Case 5
                Resume Next
            Case Else
                Resume Terminou_Carrega_Lotacao
        End Select
    End Sub

    ''' <summary>
    ''' Fills lstFilial with enabled branches of the login company. Users with UsrNivel above 0 and
    ''' a restriction type above 1 see only the branches linked to their profiles through
    ''' SIS_PERFIL_FILIAL. This threshold is lower than the one sListaLotacao uses.
    ''' </summary>
    Private Sub sListaFilial()
        Dim sSql As String
        Dim rs As Recordset
        Dim iRet As Short

        On Error GoTo Erro_Carrega_Filiais

        sSql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

        lstFilial.Clear()

        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then
            sSql = sSql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSql = sSql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSql = sSql & " AND F.filNroFilial = PF.NroFilial"
            sSql = sSql & " AND F.filCodEmpresa  in (" & "'" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSql = sSql & " AND PF.CodPerfil IN "
            sSql = sSql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSql = sSql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
        Else
            sSql = sSql & " FROM FILIAL F"
            sSql = sSql & " WHERE F.filCodEmpresa  in (" & "'" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If

        ' ORDER BY is added after the branch choice, so both queries share the same sort.
        sSql = sSql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)

        Do While Not rs.EOF
            ' Branch numbers are zero-padded to four digits by keeping the last four characters.
            ' 12 becomes "0012", and 12345 becomes "2345".
            lstFilial.AddItem(Strings.Right("0000" & rs.Fields("FilNroFilial").Value, 4) & " - " & rs.Fields("filNomeFilial").Value)
            rs.MoveNext()
        Loop

Terminou_Carrega_Filiais:
        If Not rs Is Nothing Then rs.Close()
        rs = Nothing
        Exit Sub

Erro_Carrega_Filiais:
        iRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, Nothing, "Carrega Filiais")
        Select Case iRet
            Case 5
                Resume Next
            Case Else
                Resume Terminou_Carrega_Filiais
        End Select
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
        ' Errors are ignored so that clearing the collaborator state can never block the unload.
        cmdLimpaColab_Click()
    End Sub

    Private Sub mskCompet_Change() Handles mskCompet.Change

        ' The check runs only once six characters are present. When CR_fValidaCompetencia returns
        ' True, message 535 is shown and focus goes back to the field.
        If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) = 6 Then
            If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                mskCompet.SetFocus()
            End If
        End If

    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        ' The mask is applied only on focus. The escaped slash is a literal between four and two
        ' digits.
        mskCompet.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Returns shift times through its ByRef arguments. The competence is read from mskCompet, the
    ''' PIS number and start date come from the arguments, and only cycle 1 is used. The query joins
    ''' the ACJEF record to its schedule and then to that schedule's journeys.
    ''' </summary>
    Private Sub sBuscaJornada(ByRef pCompetencia As Integer, ByRef NroPIS As String, ByRef pData As String, ByRef CodCJEF As Integer, ByRef E01 As Integer, ByRef S01 As Integer, ByRef E02 As Integer, ByRef S02 As Integer)

        Dim rs As Recordset = Nothing
        Dim sSql As String
        Dim iRet As Short

        On Error GoTo Erro_sBuscaJornada

        sSql = "SELECT CPA_HORARIO.CodigoCJEF, CPA_HORARIO_JORNADA.*"
        sSql = sSql & " FROM "
        sSql = sSql & "("
        sSql = sSql & "("
        sSql = sSql & "CPA_ACJEF_TR3 INNER JOIN CPA_HORARIO ON CPA_ACJEF_TR3.CodHorario = CPA_HORARIO.CodigoCJEF"
        sSql = sSql & ") "
        sSql = sSql & "INNER JOIN CPA_HORARIO_JORNADA ON "
        sSql = sSql & "CPA_HORARIO.CodHorario = CPA_HORARIO_JORNADA.CodHorario"
        sSql = sSql & " AND "
        sSql = sSql & "CPA_HORARIO.CodEmpHorario = CPA_HORARIO_JORNADA.CodEmpHorario"
        sSql = sSql & ") "
        sSql = sSql & " WHERE "
        ' %, $[ ] and @ are placeholders that CR_Traduz rewrites into the SQL that CR_SQLGerado
        ' returns before execution.
        sSql = sSql & "CPA_ACJEF_TR3.Competencia = %" & Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
        sSql = sSql & " AND "
        sSql = sSql & "CPA_ACJEF_TR3.NroPIS = $[" & NroPIS & "]"
        sSql = sSql & " AND "
        sSql = sSql & "CPA_ACJEF_TR3.DataInicioJornada = @" & pData
        sSql = sSql & " AND "
        sSql = sSql & "CPA_HORARIO_JORNADA.Ciclo = %1"
        sSql = sSql & " ORDER BY "
        sSql = sSql & "CPA_HORARIO_JORNADA.DiaSemana ASC"

        With CR77Lib.oSQL
            If .CR_Traduz(sSql) Then
                rs = CR77LibLogin.HSIS.BDConexao.Execute(.CR_SQLGerado)
            Else
                ' If the query cannot be translated, error 1019 is raised with the generated SQL,
                ' which sends control to the error handler.
                Err.Raise(1019, "sControlaData", .CR_MsgErro & vbNewLine & .CR_SQLGerado, "Crítica")
            End If
        End With

        ' Only the first row is used, which is the lowest DiaSemana because of the ascending sort.
        If Not rs.EOF Then
            ' Prefixing "0" turns Null into "0", which converts to 0. A stored 480 becomes "0480",
            ' which converts back to 480.
            CodCJEF = 0 & rs.Fields("CodigoCJEF").Value
            E01 = 0 & rs.Fields("Turno1Inicio").Value
            S01 = 0 & rs.Fields("Turno1Fim").Value
            E02 = 0 & rs.Fields("Turno2Inicio").Value
            S02 = 0 & rs.Fields("Turno2Fim").Value
        Else
            ' -1 in every output means no journey matched, which keeps it distinct from a real
            ' zero time.
            CodCJEF = -1
            E01 = -1
            S01 = -1
            E02 = -1
            S02 = -1
        End If


Terminou_sBuscaJornada:
        If Not rs Is Nothing Then rs.Close()
        rs = Nothing
        Exit Sub

Erro_sBuscaJornada:
        ' Errors here are shown through CR_ExibeErros. A return of 5 resumes at the next line, and
        ' any other value goes to cleanup.
        iRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sBuscaJornada")
        Select Case iRet
            Case 5
                Resume Next
            Case Else
                Resume Terminou_sBuscaJornada
        End Select

    End Sub

End Class
