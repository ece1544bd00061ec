' Presents a list of people for the active company and hands the selected person's code to the
' time-card form f77ImgCartaoPonto. Form_Load fills the people list and four filter lists:
' branches, lotações, cargos and horários. cmdFiltrar_Click rebuilds the people query from
' whatever is selected in those lists. The check boxes swap in special queries, such as incomplete
' punch pairs or pending processing. Every list item is a fixed-width string, and the filter and
' click handlers read codes back by character position, so the padding widths used when loading
' and when parsing must stay in step.
Imports VBLibrary

Friend Class frmListaPessoas
    Inherits VB6Form

    ''' <summary>
    ''' Fills lstLotacao when chkDesabilitadas is used outside lotação restriction; MontaSet opens
    ''' the set and LeProximo advances until Retorno is no longer 0.
    ''' </summary>
    Dim oLot As New o76Lotacao

    ''' <summary>
    ''' Shared by Form_Load and Check1_Click, which both set the same properties before MontaSet;
    ''' only Habilitado differs between them.
    ''' </summary>
    Dim oCargo As New o76CadCargos
    Dim oFilial As New o76Filial

    ''' <summary>
    ''' Holds a copy of every row added to List, in the same format. txFiltroPessoa_KeyUp rebuilds
    ''' List from it, so every path that refills List must also clear and refill this list, or
    ''' typing a filter would bring back stale people.
    ''' </summary>
    Dim lstPessoas As New List(Of String)

    ''' <summary>
    ''' Reloads LstCargo whenever Check1 changes; the Clear drops any cargo selections the user had
    ''' made.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click
        With oCargo
            Call SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1

            ' Checked sends Habilitado = 0, the same value Form_Load uses, and unchecked sends 1.
            If Check1.Value = VBRUN.CheckBoxConstants.vbChecked Then
                .Habilitado = 0
            Else
                .Habilitado = 1
            End If

            ' monta a SET e obtem o ponteiro
            .MontaSet()

            LstCargo.Clear()

            While oCargo.Retorno = 0
                ' carrega o Cargos
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
                .LeProximo()
            End While

        End With
    End Sub

    ''' <summary>
    ''' Unchecking falls back to the normal filtered list. Checking lists people whose punch image
    ''' for the active competence has an incomplete entry/exit pair in any of the six slots.
    ''' </summary>
    Private Sub chkColabs_Click() Handles chkColabs.Click
        Dim sSQL As String = ""
        Dim oHorario As New o77CadHorario
        Dim oHor As New o77Horario
        Dim oRS As ADODB.Recordset

        If chkColabs.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
            cmdFiltrar_Click()
            Exit Sub
        End If

        ' The competence is concatenated into the SQL without quotes, so fBuscaCompAtiva must
        ' return numeric text.
        txCompetencia.Text = fBuscaCompAtiva()

        sSQL = "select distinct CodPessoa, Cracha, mteNroMatrExterno, mteNomeExtenso "
        sSQL &= " from CPA_IMAGEM_PONTO, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_PESS "
        sSQL &= " Where CodPessoa = mteCodPessoa"
        sSQL &= " and mteCodPessoa=pfuCodPessoa"
        sSQL &= " and mteCodPessoa=pesCodPessoa"
        sSQL &= " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSQL &= " and mteUltSituacao<>'3'"
        sSQL &= " and Competencia = " & txCompetencia.Text
        ' Within each group SQL binds AND before OR, so a slot matches when exactly one of its two
        ' times is '0000'. Example: T1Entrada '0800' with T1Saida '0000' matches; both '0000' or
        ' both filled do not.
        sSQL &= " and ((T1Entrada = '0000' and T1Saida <> '0000' or T1Entrada <> '0000' and T1Saida = '0000')"
        sSQL &= " or (T2Entrada = '0000' and T2Saida <> '0000' or T2Entrada <> '0000' and T2Saida = '0000')"
        sSQL &= " or (TEEntrada = '0000' and TESaida <> '0000' or TEEntrada <> '0000' and TESaida = '0000')"
        sSQL &= " or (T4Entrada = '0000' and T4Saida <> '0000' or T4Entrada <> '0000' and T4Saida = '0000')"
        sSQL &= " or (T5Entrada = '0000' and T5Saida <> '0000' or T5Entrada <> '0000' and T5Saida = '0000')"
        sSQL &= " or (T6Entrada = '0000' and T6Saida <> '0000' or T6Entrada <> '0000' and T6Saida = '0000'))"

        ' Adds the access-restriction clause for the current user, naming the branch and lotação
        ' columns it should test.
        sSQL &= CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)

        sSQL &= " order by mteNomeExtenso"
        oRS = HSIS.BDConexao.Execute(sSQL)
        ' On an empty result List and lstPessoas keep their previous contents even though the box
        ' stays checked.
        If oRS.EOF Then oRS.Close() : Exit Sub
        List.Clear()
        lstPessoas.Clear()
        txFiltroPessoa.Text = ""
        While Not oRS.EOF
            ' Row layout: name padded/cut to 100, crachá right-aligned in 20, then 15 spaces and
            ' CodPessoa. Example: "ANA", crachá 123, code 45 gives "ANA" plus 97 spaces, 17 spaces
            ' plus "123", 15 spaces, "45"; List_Click trims the last 15 characters to read 45.
            List.AddItem(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value, -1)
            lstPessoas.Add(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value)

            oRS.MoveNext()
        End While
        oRS.Close()

    End Sub

    ''' <summary>
    ''' With lotação restriction the check box is ignored and the list is reloaded with only the
    ''' lotações allowed for the user, keeping the branch-prefixed format that cmdFiltrar_Click
    ''' expects in that mode.
    ''' </summary>
    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3 Then
            Call sListaLotacao()
            Exit Sub
        End If
        With oLot
            .CodEmpresa = P_EmpLotac
            .TotalSet = True

            ' Checked sends LotAtiva = 0, unchecked sends 1.
            If chkDesabilitadas.Value = VBRUN.CheckBoxConstants.vbChecked Then
                .LotAtiva = 0
            Else
                .LotAtiva = 1
            End If

            .MontaSet(crEnumLotSelectSet.cr0Lotacao)

            lstLotacao.Clear()

            While oLot.Retorno = 0
                ' Same 17-character code layout as the unrestricted branch of sListaLotacao, which
                ' cmdFiltrar_Click reads with Left(…, 17).
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            End While
        End With

    End Sub

    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim A As Short

        ' The list is hidden while items are deselected one by one, so it is not redrawn for each
        ' item; the Short index limits this loop to 32767 items.
        lstLotacao.Visible = False
        For A = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(A) = False
        Next

        lstLotacao.Visible = True
    End Sub


    ''' <summary>
    ''' A list filter is applied only when some but not all of its items are selected; none or all
    ''' means no restriction, except in the restricted modes handled below. Item codes are recovered
    ''' from fixed positions of the item text.
    ''' </summary>
    Private Sub cmdFiltrar_Click() Handles cmdFiltrar.Click
        On Error GoTo Err_cmdFiltrar_Click

        Dim A As Integer
        Dim sSQL As String = "select CodPessoa, Cracha, mteNroMatrExterno,mteNomeExtenso "
        Dim sFil As String = ""

        Dim strLotac As String = ""
        Dim oRS As ADODB.Recordset

        txFiltroPessoa.Text = ""

        sSQL = sSQL & " from CPA_PESSOA, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_FIS_FUNC, pessoa_pess "
        sSQL = sSQL & " Where CodPessoa = mteCodPessoa"
        sSQL = sSQL & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSQL = sSQL & " and mteCodPessoa = pfuCodPessoa"
        sSQL = sSQL & " and mteCodPessoa = pffCodPessoa"
        sSQL = sSQL & " and mteCodPessoa = pesCodPessoa"
        sSQL = sSQL & " and VIP=0"
        sSQL = sSQL & " and mteUltSituacao<>'3'"
        sSQL = sSQL & " and cracha <>'0'"

        ' se usuario tem restricao por filial
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 2 Then
            ' Under branch restriction an IN clause is always emitted: a partial selection uses
            ' the selected branches, otherwise every listed branch. Val of the first 4 characters
            ' turns "0012 - Name" into 12.
            If lstFilial.SelCount > 0 And (lstFilial.SelCount <> lstFilial.ListCount) Then
                For A = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(A) Then
                        sFil = sFil & Val(Strings.Left(lstFilial.List(A), 4)) & ","
                    End If
                Next
            Else
                ' inclui todas as filiais da lista no filtro pq não há nenhuma filial selecionada
                For A = 0 To lstFilial.ListCount - 1
                    sFil = sFil & Val(Strings.Left(lstFilial.List(A), 4)) & ","
                Next
            End If

            ' corta a virgula final
            If sFil = "" Then
                ' No branches available to the user gives a condition that matches nothing, so the
                ' list comes back empty rather than unfiltered.
                sSQL = sSQL & " AND 1 = 0"
            Else
                ' Drops the trailing comma, e.g. "12,15," becomes "12,15".
                sFil = Strings.Left(sFil, VB6Methods.Len6(sFil) - 1)
                sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sFil & ")"
            End If
        Else
            ' Without branch restriction only a partial selection adds a clause; the loop always
            ' adds at least one item here, so the comma trim has something to cut.
            If lstFilial.SelCount > 0 And Not lstFilial.SelCount = lstFilial.ListCount Then
                For A = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(A) Then
                        sFil = sFil & Val(Strings.Left(lstFilial.List(A), 4)) & ","
                    End If
                Next
                ' corta a virgula final
                sFil = Strings.Left(sFil, VB6Methods.Len6(sFil) - 1)
                sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sFil & ")"
            End If
        End If

        sFil = ""
        strLotac = ""
        Dim blnWhereAux As Boolean = False

        ' se usuario tem restricao por lotacao na empresa corrente
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3 Then
            If lstLotacao.SelCount > 0 Then
                For A = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(A) Then
                        ' blnWhereAux records whether the outer "AND ((" is already open, so the
                        ' first pair opens it and later pairs are joined with OR.
                        If blnWhereAux = False Then
                            sSQL = sSQL & " AND (("
                            blnWhereAux = True
                        Else
                            sSQL = sSQL & " OR  ("
                        End If

                        sSQL = sSQL & " MATRICULA_EXTERNA.mteNroFilial = " & Val(Strings.Left(lstLotacao.List(A), 4))
                        ' The code starts at character 8 because the item begins with 4 digits and
                        ' " - ". Example: "0012 - ADM" plus padding yields mteNroFilial = 12 AND
                        ' pfuCodLotacao = 'ADM'.
                        sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao = '" & Replace(Trim(Mid(lstLotacao.List(A), 8, 17)), "'", "''") & "') "

                    End If
                Next
                ' Closes the outer parenthesis opened by the first selected pair.
                sSQL = sSQL & ") "
            End If
        Else
            If lstLotacao.SelCount > 0 And Not lstLotacao.SelCount = lstLotacao.ListCount Then
                For A = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(A) Then
                        ' Unrestricted items start with the 17-character lotação code; it is
                        ' quoted with single quotes doubled.
                        strLotac = strLotac & "'" & Replace(Trim(Strings.Left(lstLotacao.List(A), 17)), "'", "''") & "',"
                    End If
                Next
                'corta a vírgula final
                strLotac = Strings.Left(strLotac, VB6Methods.Len6(strLotac) - 1)
                sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & strLotac & ")"
            End If
        End If

        sFil = ""
        If LstCargo.SelCount > 0 And Not LstCargo.ListCount = LstCargo.SelCount Then
            For A = 0 To LstCargo.ListCount - 1
                If LstCargo.Selected(A) Then
                    ' Cargo codes are the first 8 characters, as written by Form_Load and
                    ' Check1_Click.
                    sFil = sFil & "'" & Replace(Trim(Strings.Left(LstCargo.List(A), 8)), "'", "''") & "',"
                End If
            Next
            ' corta a virgula final
            sFil = Strings.Left(sFil, VB6Methods.Len6(sFil) - 1)
            sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sFil & ")"
        End If

        sFil = ""
        If LstHorario.SelCount > 0 And Not LstHorario.ListCount = LstHorario.SelCount Then
            For A = 0 To LstHorario.ListCount - 1
                If LstHorario.Selected(A) Then
                    ' Horário codes are the first 8 characters, matching how Form_Load builds
                    ' LstHorario.
                    sFil = sFil & "'" & Replace(Trim(Strings.Left(LstHorario.List(A), 8)), "'", "''") & "',"
                End If
            Next
            ' corta a virgula final
            sFil = Strings.Left(sFil, VB6Methods.Len6(sFil) - 1)
            sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodHorario IN (" & sFil & ")"
        End If

        ' The user's access restriction is added after the on-screen filters, so selections can
        ' only narrow it further.
        sSQL = sSQL & CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)

        sSQL = sSQL & " order by mteNomeExtenso"
        oRS = HSIS.BDConexao.Execute(sSQL)
        ' Lists are cleared before the EOF check, so a filter with no matches shows an empty list,
        ' unlike the check-box handlers.
        List.Clear()
        lstPessoas.Clear()
        txFiltroPessoa.Text = ""
        If oRS.EOF Then GoTo Exit_cmdFiltrar_Click
        While Not oRS.EOF
            List.AddItem(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value, -1)
            lstPessoas.Add(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value)
            oRS.MoveNext()
        End While

' Shared exit for success and error; oRS is still Nothing if the failure happened before Execute,
' hence the check before Close.
Exit_cmdFiltrar_Click:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        If Not oRS Is Nothing Then
            oRS.Close()
        End If
        oRS = Nothing
        Exit Sub

Err_cmdFiltrar_Click:
        ' Errors are reported and then resumed at the exit label so the recordset is still closed.
        CR_s77ExibeMsg(Err, "Montagem dos Filtros (cmdFiltrar_Click)")
        Resume Exit_cmdFiltrar_Click

    End Sub

    Private Sub cmdFiltros_Click() Handles cmdFiltros.Click

        ' Toggles between 12720 (filters shown) and 3950 (list only); any other width is treated
        ' as collapsed and expanded.
        If Width = 12720 Then
            Width = 3950
            cmdFiltros.Caption = "Filtros -->"
        Else
            Width = 12720
            cmdFiltros.Caption = "Filtros <--"
        End If

    End Sub

    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim A As Short

        ' Selects every lotação, hiding the list while items change one by one.
        lstLotacao.Visible = False
        For A = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(A) = True
        Next

        lstLotacao.Visible = True
    End Sub

    Private Sub Command1_Click() Handles Command1.Click
        Dim idx As Short

        ' Command1 selects all cargos and Command2 clears them; Command3/4 and Command5/6 do the
        ' same for lstFilial and LstHorario.
        LstCargo.Visible = False
        For idx = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(idx) = True
        Next

        LstCargo.Visible = True
    End Sub

    Private Sub Command2_Click() Handles Command2.Click
        Dim idx As Short

        LstCargo.Visible = False
        For idx = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(idx) = False
        Next

        LstCargo.Visible = True
    End Sub

    Private Sub Command3_Click() Handles Command3.Click
        Dim idx As Short

        lstFilial.Visible = False
        For idx = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(idx) = True
        Next

        lstFilial.Visible = True
    End Sub

    Private Sub Command4_Click() Handles Command4.Click
        Dim idx As Short

        lstFilial.Visible = False
        For idx = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(idx) = False
        Next

        lstFilial.Visible = True
    End Sub

    Private Sub Command5_Click() Handles Command5.Click
        Dim idx As Short

        LstHorario.Visible = False
        For idx = 0 To LstHorario.ListCount - 1
            LstHorario.Selected(idx) = True
        Next

        LstHorario.Visible = True
    End Sub

    Private Sub Command6_Click() Handles Command6.Click
        Dim idx As Short

        LstHorario.Visible = False
        For idx = 0 To LstHorario.ListCount - 1
            LstHorario.Selected(idx) = False
        Next

        LstHorario.Visible = True
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error Resume Next
        ' Only the "SAI" button is handled and it unloads the form; On Error Resume Next ignores
        ' any error raised while doing so.
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
        End Select

    End Sub

    ''' <summary>
    ''' Loads the people list first, then branches, lotações, cargos and horários, and starts in the
    ''' collapsed width.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call setaHelpContextID(Me)

        Dim sSQL As String
        Dim oRS As ADODB.Recordset

        On Error GoTo Err_Form_Load

        ' Base query without PESSOA_FIS_FUNC because no cargo or horário filter applies at load.
        sSQL = "select CodPessoa, Cracha, mteNroMatrExterno,mteNomeExtenso from CPA_PESSOA, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_PESS "

        Dim oHorario As New o77CadHorario
        Dim oHor As New o77Horario

        Me.Icon = FMDI.Icon

        Me.Top = 1
        Me.Left = 10
        Me.Width = 3950

        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000000")

        cmdFiltros.Caption = "Filtros -->"

        txCompetencia.Text = fBuscaCompAtiva()

        sSQL = sSQL & " Where CodPessoa = mteCodPessoa"
        sSQL = sSQL & " and mteCodPessoa=pfuCodPessoa"
        sSQL = sSQL & " and mteCodPessoa=pesCodPessoa"
        sSQL = sSQL & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSQL = sSQL & " and VIP=0"
        sSQL = sSQL & " and mteUltSituacao<>'3'"
        sSQL = sSQL & " and cracha <>'0'"
        sSQL = sSQL & CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)

        sSQL = sSQL & " order by mteNomeExtenso"

        oRS = HSIS.BDConexao.Execute(sSQL)
        ' An empty people result exits the whole load, so the filter lists are left unfilled and
        ' SSTab and chkColabProcPend are not set.
        If oRS.EOF Then oRS.Close() : Exit Sub
        List.Clear()
        lstPessoas.Clear()
        While Not oRS.EOF
            List.AddItem(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value, -1)
            lstPessoas.Add(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value)
            oRS.MoveNext()
        End While
        oRS.Close()

        Call sListaFilial()
        Call sListaLotacao()

        With oCargo
            Call SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' Habilitado 0 is the value Check1_Click sends when Check1 is checked.
            .Habilitado = 0

            ' monta a SET e obtem o ponteiro
            .MontaSet()

            LstCargo.Clear()

            While oCargo.Retorno = 0
                ' carrega o Cargos
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao, -1)
                .LeProximo()
            End While
        End With

        With oHorario
            .BDClasse = HSIS.BDClasse
            Call SetaConexao(.BDConexao)
            LstHorario.Clear()
            ' Empty second and third arguments; if Horarios comes back Nothing the horário list
            ' stays empty.
            Call .Carrega(P_EmpHorar, "", "")

            If Not .Horarios Is Nothing Then
                For Each oHor In .Horarios
                    LstHorario.AddItem(Strings.Left(oHor.CodHorario & Space(8), 8) & " - " & oHor.DescrHorario, -1)
                Next
            End If
        End With

        SSTab.Tab = 0

        chkColabProcPend.Visible = True

Exit_Form_Load:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Err_Form_Load:
        CR_s77ExibeMsg(Err, "Carga do Cartão (frmListaPessoas)")
        Resume Exit_Form_Load

    End Sub

    ''' <summary>
    ''' Fills lstLotacao with enabled lotações (lotHabilitado 0 or null). Under lotação restriction
    ''' it keeps only lotações in the user's profiles and prefixes each with its 4-digit branch, the
    ''' layout cmdFiltrar_Click parses in that mode.
    ''' </summary>
    Private Sub sListaLotacao()
        On Error GoTo Err_Carrega_Lotacao

        Dim oRS As ADODB.Recordset
        Dim sSQL As String = "SELECT DISTINCT L.lotCodlotacao, L.lotDenominacao "
        Dim iRet As Short

        lstLotacao.Clear()

        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3 Then
            sSQL = sSQL & " , PL.NroFilial FROM LOTACAO L, SIS_PERFIL_LOTACAO PL"
            sSQL = sSQL & " WHERE L.lotCodEmpresa = '" & Replace(P_EmpLotac, "'", "''") & "'"
            sSQL = sSQL & " AND PL.CodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            sSQL = sSQL & " AND L.lotCodlotacao = PL.CodLotacao"
            sSQL = sSQL & " AND (L.lotHabilitado = 0 OR L.lotHabilitado Is Null) "
            sSQL = sSQL & " AND PL.CodPerfil IN "
            sSQL = sSQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            ' The user name is upper-cased before comparing with CodUsuario.
            sSQL = sSQL & " WHERE UP.CodUsuario='" & Replace(UCase(HSIS.UsrNome), "'", "''") & "')"
            sSQL = sSQL & " ORDER BY PL.NroFilial, L.lotCodlotacao"
        Else
            sSQL = sSQL & " FROM LOTACAO L"
            sSQL = sSQL & " WHERE L.lotCodEmpresa = '" & Replace(P_EmpLotac, "'", "''") & "'"
            sSQL = sSQL & " AND (L.lotHabilitado = 0 OR L.lotHabilitado Is Null) "
            sSQL = sSQL & " ORDER BY L.lotCodlotacao"
        End If

        oRS = HSIS.BDConexao.Execute(sSQL)
        While Not oRS.EOF
            If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao = 3 Then
                ' Right("0000" & n, 4) zero-pads the branch, e.g. 7 becomes "0007", so the code
                ' always starts at character 8.
                lstLotacao.AddItem(Strings.Right("0000" & oRS.Fields("NroFilial").Value, 4) & " - " & Strings.Left(oRS.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & oRS.Fields("lotDenominacao").Value, -1)
                oRS.MoveNext()
            Else
                lstLotacao.AddItem(Strings.Left(oRS.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & oRS.Fields("lotDenominacao").Value, -1)
                oRS.MoveNext()
            End If
        End While

Exit_Carrega_Lotacao:
        If Not oRS Is Nothing Then
            oRS.Close()
        End If
        oRS = Nothing
        Exit Sub

Err_Carrega_Lotacao:

        ' A return of 5 from CR_TrataErros resumes at the statement after the failing one; any
        ' other value goes to the exit block.
        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Lotacao")
        If iRet = 5 Then
            Resume Next
        End If
        Resume Exit_Carrega_Lotacao
    End Sub

    ''' <summary>
    ''' Restriction types above 1 (both branch and lotação restriction) limit branches to those in
    ''' the user's profiles; otherwise all enabled branches of the company are listed.
    ''' </summary>
    Private Sub sListaFilial()
        On Error GoTo Err_Carrega_Filial

        Dim oRS As ADODB.Recordset
        Dim sSQL As String = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        Dim iRet As Short

        lstFilial.Clear()

        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
            sSQL = sSQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSQL = sSQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSQL = sSQL & " AND F.filNroFilial = PF.NroFilial"
            sSQL = sSQL & " AND F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSQL = sSQL & " AND PF.CodPerfil IN "
            sSQL = sSQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSQL = sSQL & " WHERE UP.CodUsuario='" & Replace(UCase(HSIS.UsrNome), "'", "''") & "')"
        Else
            sSQL = sSQL & " FROM FILIAL F"
            sSQL = sSQL & " WHERE F.filCodEmpresa  in ('" & Replace(HSIS.CodEmpresa, "'", "''") & "')"
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If

        sSQL = sSQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        oRS = HSIS.BDConexao.Execute(sSQL)
        While Not oRS.EOF
            ' Produces "0012 - Name"; cmdFiltrar_Click reads the branch back from the first 4
            ' characters.
            lstFilial.AddItem(Strings.Right("0000" & oRS.Fields("FilNroFilial").Value, 4) & " - " & oRS.Fields("filNomeFilial").Value, -1)
            oRS.MoveNext()
        End While

Exit_Carrega_Filial:
        If Not oRS Is Nothing Then
            oRS.Close()
        End If
        oRS = Nothing
        Exit Sub

Err_Carrega_Filial:

        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Filiais")
        If iRet = 5 Then
            Resume Next
        End If
        Resume Exit_Carrega_Filial
    End Sub


    Private Sub List_Click() Handles List.Click
        Dim Index As Short

        ' Choosing a person collapses the filter panel.
        Width = 3950
        cmdFiltros.Caption = "Filtros -->"

        For Index = 0 To List.ListCount - 1
            ' Only the first selected row is used. List is disabled while CR_SetPessoa runs and
            ' re-enabled after; CInt of the trimmed last 15 characters yields CodPessoa.
            If List.Selected(Index) Then
                List.Enabled = False
                f77ImgCartaoPonto.txCompetencia.Text = txCompetencia.Text
                f77ImgCartaoPonto.CRMATR1.CR_SetPessoa(CInt(Trim(Strings.Right(List.List(Index), 15))))
                List.Enabled = True
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Unchecking restores the normal filtered list. Checking lists people with a
    ''' pending-processing row for the active competence, with the same empty-result behaviour as
    ''' chkColabs_Click.
    ''' </summary>
    Private Sub chkColabProcPend_Click(sender As Object, e As EventArgs) Handles chkColabProcPend.Click
        Dim sSQL As String = ""
        Dim oRS As ADODB.Recordset

        If chkColabProcPend.Checked = False Then
            cmdFiltrar_Click()
            Exit Sub
        End If

        txCompetencia.Text = fBuscaCompAtiva()

        sSQL = "select distinct CPA_PESSOA.CodPessoa, Cracha, mteNroMatrExterno, mteNomeExtenso "
        sSQL &= " from CPA_PROC_PENDENTE, MATRICULA_EXTERNA, PESSOA_FUNC, PESSOA_PESS, CPA_PESSOA "
        sSQL &= " Where CPA_PESSOA.CodPessoa = mteCodPessoa"
        sSQL &= " and mteCodPessoa=pfuCodPessoa"
        sSQL &= " and mteCodPessoa=pesCodPessoa"
        sSQL &= " and mteCodPessoa=CPA_PROC_PENDENTE.CodPessoa"
        sSQL &= " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSQL &= " and mteUltSituacao<>'3'"
        sSQL &= " and Competencia = " & txCompetencia.Text

        sSQL &= CR_GetSqlAplRestricao(HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", oModObj.CR_TipoRestricao)

        sSQL &= " order by mteNomeExtenso"
        oRS = HSIS.BDConexao.Execute(sSQL)
        If oRS.EOF Then oRS.Close() : Exit Sub
        List.Clear()
        lstPessoas.Clear()
        txFiltroPessoa.Text = ""
        While Not oRS.EOF
            List.AddItem(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value, -1)
            lstPessoas.Add(Strings.Left(oRS.Fields("mteNomeExtenso").Value & Space(100), 100) & Strings.Right(Space(20) & oRS.Fields("Cracha").Value, 20) & Space(15) & oRS.Fields("CodPessoa").Value)
            oRS.MoveNext()
        End While
        oRS.Close()
    End Sub

    Private Sub txFiltroPessoa_KeyUp(sender As Object, e As KeyEventArgs) Handles txFiltroPessoa.KeyUp

        List.Clear()
        Dim lstTmp As List(Of String) = New List(Of String)
        If txFiltroPessoa.Text.Trim <> "" Then
            ' Case-insensitive substring match against the whole row text, so name, crachá or code
            ' digits all match. A blank filter shows the full lstPessoas. List is rebuilt on every
            ' key release, which drops any selection.
            lstTmp = lstPessoas.Where(Function(x) x.ToUpper.IndexOf(txFiltroPessoa.Text.ToUpper.Trim) > -1).ToList
        Else
            lstTmp = lstPessoas
        End If
        For Each pessoa In lstTmp
            List.AddItem(pessoa, -1)
        Next
    End Sub

End Class
