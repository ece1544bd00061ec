' Fills and manages the selection lists on this form, and copies choices made in lookup forms into
' labels. Form_Load sets the database class and connection on each manager object and calls
' sCarrega before the branch and lotação loaders. It then fills the job-title list from oCargo and
' looks up the user's name. Branches and lotações are limited to the user's profiles when the user
' level and oModObj.CR_TipoRestricao ask for it. The other handlers select or clear whole lists,
' keep ListMarcacao selections consistent, and tidy the typed time.
Imports VBLibrary.VB6Methods

Partial Class f77AbonoColetivoNew
    Inherits VBLibrary.VB6Form

    Private Sub Command4_Click() Handles Command4.Click

        Dim i As Short

        ' The list is hidden while each entry is set and shown again afterwards, so it is not
        ' redrawn once per item.
        ListColab.Visible = False
        For i = 0 To ListColab.ListCount - 1
            ListColab.Selected(i) = True
        Next i
        ListColab.Visible = True

    End Sub

    Private Sub Command5_Click() Handles Command5.Click

        Dim i As Short

        ' Same hide, loop and show pattern as Command4, here selecting every branch.
        lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = True
        Next i
        lstFilial.Visible = True

    End Sub

    Private Sub Command6_Click() Handles Command6.Click

        Dim i As Short

        ' Clears every branch selection, the reverse of Command5.
        lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next i
        lstFilial.Visible = True

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo Trata_Erro
        ' Only the "SAI" key acts, by unloading the form. Any error is shown through
        ' CR_s77ExibeMsg and then resumes at Libera, which resets the mouse pointer.
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "EDITA"

        End Select

Libera:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

        Exit Sub
Trata_Erro:
        Call CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume Libera

    End Sub

    Private Sub fCadAFDTMot_Selecao(ByVal oAFDTMot As o77AFDTMotivo) Handles fCadAFDTMot.Selecao

        lblJustificativa.Caption = oAFDTMot.Descricao
        ' lCodJust keeps the chosen motive's code, while the label only shows its description.
        lCodJust = oAFDTMot.Codigo

    End Sub

    Private Sub fCadOcorr_Selecao(ByVal oOcor As o77Ocorrencia) Handles fCadOcorr.Selecao

        ' The occurrence code is kept as text in lblCodOA.
        lblCodOA.Caption = CStr(oOcor.Codigo)
        lblOAbDescricao.Caption = oOcor.Descricao

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        Top = 0
        Left = 150

        sUsrPrivInd = L_LIB.A_Priv.ABONOCOLET

        CRTBAR1.CR_SetBarra("0000001")

        ' Both lookup forms are created here, so their Selecao events reach the handlers above.
        fCadAFDTMot = New f77CadAFDTMotivos
        fCadOcorr = New f77CadOcorrenciasNew

        SSTab1.Tab = 0

        lblOAbDescricao.Caption = ""
        lblJustificativa.Caption = ""

        ' Every manager gets the database class and an open connection before any list or lookup
        ' uses it.
        With oAFDMgr
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With oCadOcor
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With oCadHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With oCadMov
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With
        With oAudAbono
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        sCarrega()
        sListaFilial()
        sListaLotacao()

        With oCargo
            SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' MontaSet opens the result set, and the loop below reads rows while Retorno is 0.
            ' Code "12" is padded to "12      " and gives "12       - Denominacao".
            .MontaSet()
        End With

        LstCargo.Clear()
        Do While oCargo.Retorno = 0
            LstCargo.AddItem(Strings.Left(oCargo.CodCargo & Space(8), 8) & " - " & oCargo.Denominacao, -1)
            oCargo.LeProximo()
        Loop

        lblNomeUser.Caption = ""
        ' Quotes in the user name are doubled before it goes into the filter. The found name is
        ' written straight into lblNomeUser.Text.
        Call oModObj.CR_f77GetGenerica("SIS_USUARIO", "nome", "", "", "codigo='" & Replace(HSIS.UsrNome, "'", "''") & "'", False, "", lblNomeUser.Text)

        MskHora.Text = "00:00"
    End Sub

    Private Sub sListaFilial()
        Dim rFilial As ADODB.Recordset
        Dim sSql As String
        On Error GoTo Trata_Erro

        ' DISTINCT is needed because joining SIS_PERFIL_FILIAL can return the same branch once for
        ' each of the user's profiles.
        sSql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        lstFilial.Clear()
        ' The profile-restricted query is used only when the user level is above 0 and the
        ' restriction type is greater than 1. Otherwise every enabled branch of the company is
        ' listed.
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
            sSql = sSql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSql = sSql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSql = sSql & " AND F.filNroFilial = PF.NroFilial"
            sSql = sSql & " AND F.filCodEmpresa  in ('" & CR77LibLogin.HSIS.CodEmpresa & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSql = sSql & " AND PF.CodPerfil IN "
            sSql = sSql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSql = sSql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
        Else
            sSql = sSql & " FROM FILIAL F"
            sSql = sSql & " WHERE F.filCodEmpresa  in ('" & CR77LibLogin.HSIS.CodEmpresa & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        sSql = sSql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        rFilial = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
        Do While Not rFilial.EOF
            ' The branch number is left-padded to four digits: 7 becomes "0007 - " followed by the
            ' name.
            lstFilial.AddItem(Strings.Right("0000" & rFilial.Fields("FilNroFilial").Value, 4) & " - " & rFilial.Fields("filNomeFilial").Value, -1)
            rFilial.MoveNext()
        Loop

Libera:

        ' Reached on both the normal and the error path, so the recordset is closed whenever it
        ' was opened.
        If Not rFilial Is Nothing Then rFilial.Close()
        rFilial = Nothing

        Exit Sub

Trata_Erro:

        ' When CR_TrataErros returns 5, execution continues after the failing statement. Any other
        ' result goes to Libera.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
            Case 5
                Resume Next
        End Select

        Resume Libera

    End Sub

    Private Sub sListaLotacao()

        Dim rLotacao As ADODB.Recordset
        Dim sSql As String
        On Error GoTo Trata_Erro

        sSql = "SELECT DISTINCT L.lotCodlotacao, L.lotDenominacao "

        lstLotacao.Clear()
        ' Lotações are restricted only for restriction type 3, which is narrower than the branch
        ' rule (greater than 1). That query also returns PL.NroFilial and sorts by it.
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3 Then

            sSql = sSql & " , PL.NroFilial FROM LOTACAO L, SIS_PERFIL_LOTACAO PL"
            sSql = sSql & " WHERE L.lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
            sSql = sSql & " AND PL.CodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
            sSql = sSql & " AND L.lotCodlotacao = PL.CodLotacao"
            sSql = sSql & " AND (L.lotHabilitado = 0 OR L.lotHabilitado Is Null) "
            sSql = sSql & " AND PL.CodPerfil IN "
            sSql = sSql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSql = sSql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
            sSql = sSql & " ORDER BY PL.NroFilial, L.lotCodlotacao"
        Else
            sSql = sSql & " FROM LOTACAO L"
            sSql = sSql & " WHERE L.lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
            sSql = sSql & " AND (L.lotHabilitado = 0 OR L.lotHabilitado Is Null) "
            sSql = sSql & " ORDER BY L.lotCodlotacao"
        End If

        rLotacao = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
        Do While Not rLotacao.EOF
            ' The same test is repeated for each row because the NroFilial field exists only in
            ' the restricted query.
            If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3 Then

                ' Branch 12 with code "A1" gives "0012 - A1" padded to 17 characters, then " - "
                ' and the denomination.
                lstLotacao.AddItem(Strings.Right("0000" & rLotacao.Fields("NroFilial").Value, 4) & " - " & Strings.Left(rLotacao.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & rLotacao.Fields("lotDenominacao").Value, -1)
                rLotacao.MoveNext()
            Else
                lstLotacao.AddItem(Strings.Left(rLotacao.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & rLotacao.Fields("lotDenominacao").Value, -1)
                rLotacao.MoveNext()
            End If
        Loop

Libera:

        If Not rLotacao Is Nothing Then rLotacao.Close()
        rLotacao = Nothing

        Exit Sub

Trata_Erro:

        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotacao")
            Case 5
                Resume Next
        End Select

        Resume Libera

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

        ' Errors are ignored here so that cleanup never blocks the unload.
        On Error Resume Next
        oAFDMgr = Nothing
        oCadOcor = Nothing
        CR77Lib.CR_s77SetLeftPos(Me, 1)

    End Sub

    Private Sub ListMarcacao_Click() Handles ListMarcacao.Click

        Dim i As Short
        Dim sCod As String

        sCod = ""
        ' With several entries selected, all of them must share the code in characters 60 to 62.
        ' In that case the select-all and clear buttons keep their current state.
        If ListMarcacao.SelCount > 1 Then
            sCod = ""
            For i = 0 To ListMarcacao.ListCount - 1
                If ListMarcacao.Selected(i) Then
                    If sCod = "" Then
                        sCod = Trim(Mid(ListMarcacao.List(i), 60, 3))
                    Else
                        If sCod <> Trim(Mid(ListMarcacao.List(i), 60, 3)) Then
                            MsgBox6("Ocorrência diferente das selecionadas", vbInformation, "AVISO")
                            ' On a mismatch, only the entry just clicked (ListIndex) is
                            ' deselected, and the earlier choices stay.
                            ListMarcacao.Selected(ListMarcacao.ListIndex) = False
                            Exit Sub
                        End If
                    End If
                End If
            Next i
        Else
            ' A single selection enables the select-all and clear buttons, and no selection
            ' disables them.
            If ListMarcacao.SelCount = 1 Then
                cmdSelTodas.Enabled = True
                cmdDesmTodas.Enabled = True
            Else
                cmdSelTodas.Enabled = False
                cmdDesmTodas.Enabled = False
            End If
        End If

    End Sub

    Private Sub MskHora_LostFocus() Handles MskHora.LostFocus
        ' An empty field becomes "00:00". A value shorter than 4 characters is reformatted with
        ' the "00:00" mask.
        If MskHora.Text = "" Then
            MskHora.Text = "00:00"
        Else
            If Len6(MskHora.Text) < 4 Then
                MskHora.Text = Format6(MskHora.Text, "00:00")
            End If
        End If
    End Sub

    Private Sub opOrdem_Click(ByRef Index As Short)
        ' Has no Handles clause, so it runs only when called. It passes 4 to SSTab1_Click.
        SSTab1_Click(4)
    End Sub

End Class
