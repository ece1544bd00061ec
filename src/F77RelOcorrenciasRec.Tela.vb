' Drives a report filter screen for occurrences. Form_Load fills the option buttons and the
' selection lists (branches, lotações, cargos, escalas, horários, cost centres) from the database
' and sets the default choices. pSalvaFiltros saves the current choices under a named query
' through oSalvaFil, writing one record per checked box, chosen option index and selected list
' item, each keyed by a field name. pBuscaFiltros reads those records back and reselects list
' items by comparing fixed-width prefixes of the item text. The padded item formats built during
' loading must therefore keep the widths that the restore comparisons cut.
Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class F77RelOcorrenciasRec
    Inherits VBLibrary.VB6Form

    Private Sub pSalvaFiltros()
        Dim n As Object
        ' An empty query name stops the save before anything is written, and focus goes back to
        ' the name box.
        If TxNome.Text = "" Then
            MsgBox6("Informe o nome da Consulta!", MsgBoxStyle.Information)
            TxNome.SetFocus()
            Exit Sub
        End If
        Dim a As Integer
        With oSalvaFil
            .NomeTela = "F77RelOcorrenciasRec"
            .CodConsulta = TxCodigo.Text
            .NomeConsulta = TxNome.Text
            .CampoFiltro = "chkDesabilitadas"
            ' Before each save, CampoIndex takes the object's next inclusion index. This lets
            ' several records share one CampoFiltro, as happens when many list items are selected.
            .CampoIndex = .CampoProxIncl
            .ConteudoFiltro = CStr(chkDesabilitadas.Value)
            ' BuscaChave decides the action: when no record matches the current key, the entry is
            ' inserted, otherwise it is updated. Every block below repeats this pattern.
            If Not .BuscaChave() Then
                .Salva(crEnumBancoAcao.chBDInsert)
            Else
                .Salva(crEnumBancoAcao.chBDUpdate)
            End If
            .CampoFiltro = "Check1"
            .CampoIndex = .CampoProxIncl
            .ConteudoFiltro = CStr(Check1.Value)
            If Not .BuscaChave() Then
                .Salva(crEnumBancoAcao.chBDInsert)
            Else
                .Salva(crEnumBancoAcao.chBDUpdate)
            End If

            ' Only the index of the selected option is stored, as a number. pBuscaFiltros later
            ' uses that number directly as the array index to reselect the button.
            For n = 0 To 1
                If optRel(n).Value Then
                    .CampoFiltro = "OpcRelat"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = n
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next n

            For n = 0 To 2
                If optAbono(n).Value Then
                    .CampoFiltro = "Ocorrencias"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = n
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next n

            ' Only optQbr indexes 1 to 6 are examined, so a break option at index 0 is never
            ' stored.
            For n = 1 To 6
                If optQbr(n).Value Then
                    .CampoFiltro = "Quebra"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = n
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next n

            For n = 0 To 1
                If optAbrangencia(n).Value Then
                    .CampoFiltro = "Abrangencia"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = n
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next n
            ' The whole text of each selected item is stored, for example "0012 - name" for a
            ' branch. Restoring compares only a leading part of it, so the part after the code may
            ' change without breaking the match.
            For a = 0 To lstOcorrencias.ListCount - 1
                If lstOcorrencias.Selected(a) Then
                    .CampoFiltro = "ListOcorrencias"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = lstOcorrencias.List(a)
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next a
            For a = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(a) Then
                    .CampoFiltro = "ListFilial"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = lstFilial.List(a)
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next a
            For a = 0 To lstLotacao.ListCount - 1
                If lstLotacao.Selected(a) Then
                    .CampoFiltro = "ListLotacao"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = lstLotacao.List(a)
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next a
            For a = 0 To LstCargo.ListCount - 1
                If LstCargo.Selected(a) Then
                    .CampoFiltro = "ListCargo"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstCargo.List(a)
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next a

            For a = 0 To LstEscala.ListCount - 1
                If LstEscala.Selected(a) Then
                    .CampoFiltro = "ListEscala"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = LstEscala.List(a)
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next a
            For a = 0 To lstHorario.ListCount - 1
                If lstHorario.Selected(a) Then
                    .CampoFiltro = "ListHorario"
                    .CampoIndex = .CampoProxIncl
                    .ConteudoFiltro = lstHorario.List(a)
                    If Not .BuscaChave() Then
                        .Salva(crEnumBancoAcao.chBDInsert)
                    Else
                        .Salva(crEnumBancoAcao.chBDUpdate)
                    End If
                End If
            Next a
        End With
        ' sMontaGrid is called only after every filter entry has been written.
        sMontaGrid()
    End Sub
    Private Sub pBuscaFiltros()
        If TxCodConsulta.Text = "" Then Exit Sub
        ' The screen is reset to its defaults first, so options and selections from an earlier
        ' query do not mix with the one being loaded.
        pLimpaTela()
        Dim a As Integer
        With oSalvaFil
            .NomeTela = "F77RelOcorrenciasRec"
            .CodConsulta = TxCodConsulta.Text
            ' TotalSet False together with CodConsulta and NomeTela limits the read to this
            ' screen's query. MontaSet opens the set, Retorno 0 means a record is current, and
            ' LeProximo at the end of the loop advances it.
            .TotalSet = False
            .MontaSet()
            While .Retorno = 0
                If .CampoFiltro = "OpcRelat" Then
                    ' Val turns the stored index back into a number; for example, "1" selects
                    ' optRel(1).
                    optRel(Val(.ConteudoFiltro)).Value = True
                ElseIf .CampoFiltro = "Abrangencia" Then
                    optAbrangencia(Val(.ConteudoFiltro)).Value = True
                ElseIf .CampoFiltro = "Ocorrencias" Then
                    optAbono(Val(.ConteudoFiltro)).Value = True
                ElseIf .CampoFiltro = "Quebra" Then
                    optQbr(Val(.ConteudoFiltro)).Value = True
                ElseIf .CampoFiltro = "ListOcorrencias" Then
                    For a = 0 To lstOcorrencias.ListCount - 1
                        ' An occurrence matches on three parts of the item text: the numeric value
                        ' of the first 4 characters, the trimmed characters 108 to 110, and the
                        ' last 2 characters. All three must be equal. Items that share a code but
                        ' differ in the other parts therefore stay unselected.
                        If Val(Strings.Left(lstOcorrencias.List(a), 4)) = Val(Strings.Left(.ConteudoFiltro, 4)) And Trim(Mid(lstOcorrencias.List(a), 108, 3)) = Trim(Mid(.ConteudoFiltro, 108, 3)) And Strings.Right(lstOcorrencias.List(a), 2) = Strings.Right(.ConteudoFiltro, 2) Then
                            lstOcorrencias.Selected(a) = True
                        End If
                    Next a
                ElseIf .CampoFiltro = "ListFilial" Then
                    For a = 0 To lstFilial.ListCount - 1
                        ' Branch items start with a 4-digit zero-padded number, built in
                        ' sListaFilial. Val makes "0012" and "12  " compare as 12.
                        If Val(Strings.Left(lstFilial.List(a), 4)) = Val(Strings.Left(.ConteudoFiltro, 4)) Then
                            lstFilial.Selected(a) = True
                        End If
                    Next a
                ElseIf .CampoFiltro = "ListLotacao" Then
                    For a = 0 To lstLotacao.ListCount - 1
                        ' Lotação items carry the code padded to 17 characters, as built in
                        ' Form_Load, so the first 17 characters trimmed give the bare code.
                        If Trim(Strings.Left(lstLotacao.List(a), 17)) = Trim(Strings.Left(.ConteudoFiltro, 17)) Then
                            lstLotacao.Selected(a) = True
                        End If
                    Next a
                ElseIf .CampoFiltro = "ListCargo" Then
                    For a = 0 To LstCargo.ListCount - 1
                        ' Cargo codes are padded to 8 characters when the list is filled, so the
                        ' comparison cuts the same width.
                        If Trim(Strings.Left(LstCargo.List(a), 8)) = Trim(Strings.Left(.ConteudoFiltro, 8)) Then
                            LstCargo.Selected(a) = True
                        End If
                    Next a
                ElseIf .CampoFiltro = "ListEscala" Then
                    For a = 0 To LstEscala.ListCount - 1
                        ' Escala codes are padded to 10 characters in Form_Load, which matches
                        ' this cut.
                        If Trim(Strings.Left(LstEscala.List(a), 10)) = Trim(Strings.Left(.ConteudoFiltro, 10)) Then
                            LstEscala.Selected(a) = True
                        End If
                    Next a
                ElseIf .CampoFiltro = "ListHorario" Then
                    For a = 0 To lstHorario.ListCount - 1
                        ' Horário codes are padded to only 8 characters, so these 10 characters
                        ' also hold the start of the " - " separator. Both sides are built the
                        ' same way, so they still compare equal.
                        If Trim(Strings.Left(lstHorario.List(a), 10)) = Trim(Strings.Left(.ConteudoFiltro, 10)) Then
                            lstHorario.Selected(a) = True
                        End If
                    Next a
                ElseIf .CampoFiltro = "Check1" Then
                    ' Check box states are saved as their numeric value and restored through Val.
                    Check1.Value = CInt(Val(.ConteudoFiltro))
                ElseIf .CampoFiltro = "chkDesabilitadas" Then
                    chkDesabilitadas.Value = CInt(Val(.ConteudoFiltro))

                End If
                .LeProximo()
            End While
        End With
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        Dim r As ADODB.Recordset
        Dim mSQL As String
        Dim Ocp As o77CadHorario
        Dim Cmd As ADODB.Command
        CR77Lib.setaHelpContextID(Me)
        mSQL = ""
        Ocp = New o77CadHorario

        Me.Top = 20
        Me.Left = 950
        Me.Icon = CR77LibView.FMDI.Icon
        ' The wait message stays up while every list loads and is closed at the end of the load.
        ' The DoEvents6 calls inside the loops keep the form repainting meanwhile.
        CrMsgAviso1.Inicializa()
        CrMsgAviso1.Exibe("Aguarde! Carregando...")
        DoEvents6()
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        CRTBAR2.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR2.CR_SetBarra("0000000")

        ' Sets the privilege this report is checked against.
        sUsrPrivInd = A_Priv.RELOCOR

        With oCadHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        frmCompet.Visible = True
        optQbr(5).Visible = True
        SSTab.Tab = 0
        ' Default break option. pLimpaTela resets the same option when a query is loaded.
        optQbr(1).Value = True
        ' The first coverage option is enabled only when the user has no security restriction. It
        ' is disabled again further down if fVerificaParametros returns True.
        If CR77Lib.oSegMgr.CR_Restricao = crEnumSegRestricao.cr78RestricaoNenhuma Then
            optAbrangencia(0).Enabled = True
        Else
            optAbrangencia(0).Enabled = False
        End If
        sCarregaOcorrencias()
        sListaFilial()
        DoEvents6()

        With oLot
            CR77LibLogin.SetaConexao(.BD)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            ' LotAtiva = 1 and TotalSet True load the set of lotações for the lotação company,
            ' filtered by that value.
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            While oLot.Retorno = 0
                ' The code is padded with spaces and cut to 17 characters. For example, "A1"
                ' becomes "A1" plus 15 spaces, followed by " - " and the name. pBuscaFiltros
                ' relies on this width.
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
                DoEvents6()
            End While
        End With

        With oCargo
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' Habilitado = 0 is passed as a filter before MontaSet builds the cargo set.
            .Habilitado = 0
            .MontaSet()
            LstCargo.Clear()
            While oCargo.Retorno = 0
                LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
                DoEvents6()
            End While
        End With
        With oSalvaFil
            CR77LibLogin.SetaConexao(.BDConexao)
            oSalvaFil.BDClasse = CR77LibLogin.HSIS.BDClasse
        End With
        With CRLibMatric.MATRIC
            .Candidato = 0
            .Cadastro = (0)
            .Pessoa = (0)
            .Situacao = CRSelMat80.crEnumUltimaSituacao.cr0todasAtivas
            .PermiteSelecao = True
        End With
        ' The ? placeholder is bound by position to the single parameter appended below, the
        ' logged-in company code.
        mSQL = "Select distinct CodEscala, Descricao from CPA_ESCALA WHERE CodEmpresa = ? " & "order by Descricao"
        Cmd = New ADODB.Command
        Cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        Cmd.CommandText = mSQL
        Cmd.Parameters.Append(Cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CR77LibLogin.HSIS.CodEmpresa))
        r = Cmd.Execute()
        With LstEscala
            .Clear()
            While Not r.EOF
                ' Escala codes are padded to 10 characters to match the restore comparison.
                .AddItem(Strings.Left(r.Fields("CodEscala").Value & Space(10), 10) & " - " & r.Fields("Descricao").Value)
                r.MoveNext()
                DoEvents6()
            End While
        End With
        ' The recordset is closed once the list is filled.
        r.Close()
        r = Nothing
        ' If the MATRIC selector cannot start, the form is unloaded and the rest of the load is
        ' skipped.
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            Unload6(Me)
            Exit Sub
        End If

        With oCCusto
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCCusto
            .TotalSet = True
            .MontaSet(crEnumCCustoSelectSet.cr0CCusto)
            LstCentroCusto.Clear()
            While oCCusto.Retorno = 0
                LstCentroCusto.AddItem(Strings.Left(.CodCentroCusto & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumCCustoSelectSet.cr0CCusto)
                DoEvents6()
            End While
        End With

        ' Ocp is a local horário object, created at the top of Form_Load, used only to fill
        ' lstHorario.
        With Ocp
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
            lstHorario.Clear()
            .Carrega(CR77Lib.P_EmpHorar, "", "")
            ' When Carrega leaves Horarios as Nothing, lstHorario stays empty.
            If Not .Horarios Is Nothing Then
                For Each Hor As Object In .Horarios
                    lstHorario.AddItem(Strings.Left(Hor.CodHorario & Space(8), 8) & " - " & Hor.DescrHorario)
                    DoEvents6()
                Next Hor
            End If
        End With

        If fVerificaParametros() Then
            optAbrangencia(0).Enabled = False
        End If
        DoEvents6()
        ' The active competence is formatted as "@@@@/@@". The LostFocus handler is then called
        ' directly so that the period dates are filled without waiting for a focus change.
        mskCompet.Text = Format6(fBuscaCompAtiva(), "@@@@/@@")
        mskCompet_LostFocus()
        DoEvents6()
        CrMsgAviso1.Fecha()

    End Sub
    ''' <summary>
    ''' Restores the defaults used before loading a saved query. It clears every selection in the
    ''' six saved lists and resets nroPrm.
    ''' </summary>
    Private Sub pLimpaTela()

        optRel(1).Value = True
        optAbono(0).Value = True
        optAbrangencia(1).Value = True
        optQbr(1).Value = True
        chkDesabilitadas.Value = VBRUN.CheckBoxConstants.vbUnchecked
        Check1.Value = VBRUN.CheckBoxConstants.vbUnchecked
        nroPrm = 0

        Dim i As Integer
        For i = 0 To lstOcorrencias.ListCount - 1
            lstOcorrencias.Selected(i) = False
        Next i
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next i
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = False
        Next i
        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = False
        Next i
        For i = 0 To LstEscala.ListCount - 1
            LstEscala.Selected(i) = False
        Next i
        For i = 0 To lstHorario.ListCount - 1
            lstHorario.Selected(i) = False
        Next i

    End Sub
    ''' <summary>
    ''' Fills lstFilial with enabled branches of the logged-in company. Restricted users see only
    ''' the branches linked to their profiles.
    ''' </summary>
    Private Sub sListaFilial()
        On Error GoTo L1
        Dim SQL As String
        Dim r As ADODB.Recordset
        Dim Cmd As ADODB.Command
        Dim Resp As Short
        SQL = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        lstFilial.Clear()
        Cmd = New ADODB.Command
        ' Users with level above 0, under a restriction type beyond cr55RestrRestrita, get the
        ' profile-joined query. Parameters are appended in the same order as the ? marks: company
        ' first, then user.
        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > crEnumModOBJTipoRestr.cr55RestrRestrita Then
            SQL = SQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            SQL = SQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            SQL = SQL & " AND F.filNroFilial = PF.NroFilial"
            SQL = SQL & " AND F.filCodEmpresa  in (?)"
            Cmd.Parameters.Append(Cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CR77LibLogin.HSIS.CodEmpresa))
            ' Disabled branches are excluded; a null flag counts as enabled.
            SQL = SQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            SQL = SQL & " AND PF.CodPerfil IN "
            SQL = SQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            SQL = SQL & " WHERE UP.CodUsuario=?)"
            ' The user name is uppercased before it is compared with
            ' SIS_USUARIO_PERFIL.CodUsuario.
            Cmd.Parameters.Append(Cmd.CreateParameter("CodUsuario", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, UCase(CR77LibLogin.HSIS.UsrNome)))
        Else
            SQL = SQL & " FROM FILIAL F"
            SQL = SQL & " WHERE F.filCodEmpresa  in (?)"
            Cmd.Parameters.Append(Cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CR77LibLogin.HSIS.CodEmpresa))
            SQL = SQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        SQL = SQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"
        Cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        Cmd.CommandText = SQL
        r = Cmd.Execute()
        While Not r.EOF
            ' The branch number is zero-padded to 4 digits. For example, 7 gives "00007", and the
            ' rightmost 4 characters are "0007". pBuscaFiltros matches on this prefix.
            lstFilial.AddItem(Strings.Right("0000" & r.Fields("FilNroFilial").Value, 4) & " - " & r.Fields("filNomeFilial").Value)
            r.MoveNext()
            DoEvents6()
        End While
L0:
        ' r is still Nothing when the error happened before Execute, so it is closed only when
        ' set.
        If Not r Is Nothing Then r.Close()
        r = Nothing
        Exit Sub
L1:
        ' The error is passed to CR_TrataErros. An Ignore answer continues at the statement after
        ' the failing one. Any other answer jumps to L0, which releases the recordset and leaves.
        Resp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If Resp = vbIgnore Then
            Resume Next
        End If
        Resume L0
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
    End Sub



    Private Sub Grid_Click() Handles Grid.Click
        ' Column 0 holds the query code. An empty cell clears the code and name boxes and sets the
        ' toolbar to a different button state.
        Grid.Col = 0
        If Grid.Text = "" Then
            TxCodigo.Text = ""
            TxNome.Text = ""
            CRTBAR2.CR_SetBarra("1222200")
            Exit Sub
        End If
        ' The selected row's code and name fill the boxes. The name box is then locked so that a
        ' saved query's name is not edited here.
        Grid.Row = Grid.RowSel
        TxCodigo.Text = Grid.Text
        Grid.Col = 1
        TxNome.Text = Grid.Text
        TxNome.Enabled = False
        CRTBAR2.CR_SetBarra("2112100")
    End Sub


    Private Sub mskCompet_Change() Handles mskCompet.Change
        ' Validation runs only once 6 characters are entered, that is year and month without the
        ' mask slash. A True result from CR_fValidaCompetencia shows message 535 and keeps focus
        ' in the field.
        If Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) = 6 Then
            If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                mskCompet.SetFocus()
            End If
        End If
    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        ' The mask is applied on focus so the user types the competence as "####/##".
        mskCompet.Mask = "####\/##"
    End Sub

    Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
        ' A filled competence rebuilds the period and copies its start and end dates. An empty one
        ' clears both date boxes.
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            sMontaPeriodo()
            txDataInicial.Text = Oper.DataInicio
            txDataFinal.Text = Oper.DataTermino
        Else
            txDataInicial.Text = ""
            txDataFinal.Text = ""
        End If
    End Sub
    Private Sub sMontaPeriodo()
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            ' Oper.Monta builds the period from the competence and the time-clock closing day in
            ' oRegParam. Oper.DataInicio and Oper.DataTermino are read right after this call.
            Oper.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet), oRegParam.DiaFechamPonto)
        End If
    End Sub
    ''' <summary>
    ''' Index 0 of PL1 picks a parameter number into nroPrm. Index 1 picks a saved query and
    ''' restores its filters through pBuscaFiltros. A False status clears what that index had set.
    ''' </summary>
    Private Sub PL1_Change(Indice As Short, Status As Boolean) Handles PL1.Change
        If Not Status Then
            If Indice = 0 Then
                nroPrm = 0
            ElseIf Indice = 1 Then
                TxCodConsulta.Text = ""
                TxNomeConsulta.Text = ""
            End If
        Else
            Select Case Indice
                Case 0
                    nroPrm = CShort(PL1.Retorno1)
                Case 1
                    TxCodConsulta.Text = PL1.Retorno1
                    TxNomeConsulta.Text = PL1.Retorno2
                    pBuscaFiltros()
            End Select
        End If
        ' The arrow pointer is restored on every outcome.
        MousePointer = VBRUN.MousePointerConstants.vbArrow
    End Sub
    Private Sub PL1_TrapError(Tipo As Short, CodErro As Integer, Descricao As String, OndeOcorreu As String) Handles PL1.TrapError
        ' Errors raised by the picklist are reported as critical through the shared handler, and
        ' the mouse pointer is reset afterwards.
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, CRErro80.crEnumErroCriticidade.Cr16Critico, "Picklist")
        MousePointer = VBRUN.MousePointerConstants.vbArrow
    End Sub
End Class
