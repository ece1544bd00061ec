' Occurrence-report options form: on load it configures the toolbars, shows or hides option groups
' depending on iTipoTela and the customer ID, and fills the selection lists from the database and
' the library objects. It then derives the period start and end dates from the competence field.
' The event handlers keep the options consistent with each other: the report type toggles export
' and hour entry, and break option 3 unlocks the picklist. Picklist callbacks write into nroPrm
' and the text boxes, and the competence mask is validated as it changes. pLimpaTela restores the
' defaults that Form_Load sets up.
Option Strict Off
Option Explicit On

Imports CRAudit80

Partial Friend Class F77RelOcorrencias
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Runs once when the form opens; the later list loads depend on connections set here, and the
    ''' final competence step fills the date fields.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Dim sSql As String = ""

        Me.Icon = CR77LibView.FMDI.Icon

        CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
        CRTBAR1.CR_SetBarra("0000001")
        CRTBAR2.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
        CRTBAR2.CR_SetBarra("0000000")
        ' Privilege indicator the rest of the form uses for this report.
        sUsrPrivInd = L_LIB.A_Priv.RELOCOR

        With oCadHor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        Dim rs As ADODB.Recordset
        If iTipoTela = 0 Then 'Verificação feita para não imprimir todas as opções do relatório Diário de Presença porque não chmça-la pelo menu, somente por fxEndPonto
            Me.frmCompet.Visible = True
            Me.FrmDataRetroagida.Visible = False
            Me.chkExportacao.Visible = True
            Me.chkExportaXLS.Visible = True
            ' Only these customer IDs see break option 6; CST0123 also relabels it.
            If CR77LibLogin.HSIS.CustomID = "CST0003" Then   'CUSTOMIZAÇÃO
                Me.optQbr.Item(6).Visible = True
            End If
            If CR77LibLogin.HSIS.CustomID = "CST0123" Then
                Me.optQbr.Item(6).Visible = True
                Me.optQbr.Item(6).Caption = "Colaborador C.Custo"
            End If

            Me.optQbr.Item(5).Visible = True
            ' For these two customer IDs, tab 6 lists the distinct user-field strings of people
            ' with an external registration in the current company whose last situation is not
            ' '3'. The user-field sequence number differs per ID (1012 or 40). Every other ID
            ' hides tab 6.
            If CR77LibLogin.HSIS.CustomID = "CST0225" Or CR77LibLogin.HSIS.CustomID = "CST0190" Then
                sSql = "select distinct cusString from CAMPO_USUARIO, MATRICULA_EXTERNA "
                sSql = sSql & " Where mteCodPessoa = cusCodPessoa"
                ' Doubling single quotes keeps the company code inside the SQL string literal.
                sSql = sSql & " and mteCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
                sSql = sSql & " and mteUltSituacao <>'3'"

                If CR77LibLogin.HSIS.CustomID = "CST0225" Then
                    sSql = sSql & " and cusUsuNroSeql=1012 "
                Else
                    sSql = sSql & " and cusUsuNroSeql=40 "
                    Me.SSTab.TabCaption(6) = "Projetos"
                End If

                sSql = sSql & " order by cusString"
                rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
                With Me.lstCliente
                    .Clear()
                    While Not rs.EOF
                        .AddItem(rs.Fields("cusString").Value)
                        rs.MoveNext()
                    End While
                End With
                rs.Close()
            Else
                Me.SSTab.TabVisible(6) = False
            End If
        Else
            ' Non-zero iTipoTela hides the competence frame and breaks 5 and 8, moves break 4 up,
            ' and shows the retroactive date frame instead.
            Me.optQbr.Item(4).Top = 345
            Me.optQbr.Item(5).Visible = False
            Me.optQbr.Item(8).Visible = False
            Me.frmCompet.Visible = False
            Me.FrmDataRetroagida.Visible = True
            Me.FrmDataRetroagida.Top = 1380
        End If

        Me.Top = 20.0#
        Me.Left = 950.0#
        Me.MskHora.Text = "00:00"
        Me.SSTab.Tab = 0
        optQbr.Item(1).Value = True
        Me.cmdPLst.Item(0).Enabled = False
        ' The first scope option is enabled only when there is no segment restriction;
        ' fVerificaParametros further down can still disable it, so that later check wins.
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            Me.optAbrangencia(0).Enabled = True
        Else
            Me.optAbrangencia(0).Enabled = False
        End If

        ' Must run before the user clicks the list, because lstOcorrencias_Click parses the item
        ' text built there.
        sCarregaOcorrencias() ' Carrega as ausencias e horas do grid
        sListaFilial()
        With oLot
            CR77LibLogin.SetaConexao(.BD)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            ' Reads the set until Retorno is non-zero, with LeProximo advancing each time. Each
            ' code is padded or cut to 17 characters, so for code "A1" the name starts after 15
            ' spaces and " - ".
            Do While oLot.Retorno = 0
                lstLotacao.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

        'COLOCA OS CARGOS NO LIST DE CARGOS
        With oCargo
            ' Same read-until-Retorno pattern as the lotations, but over enabled positions
            ' (Habilitado 0) in OrdemSet 1, with each code padded to 8 characters.
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True

            .OrdemSet = 1
            .Habilitado = 0
            .MontaSet()
            Me.LstCargo.Clear()
            Do While oCargo.Retorno = 0
                Me.LstCargo.AddItem(Strings.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With

        CR77LibLogin.SetaConexao(oSalvaFil.BDConexao)
        oSalvaFil.BDClasse = CR77LibLogin.HSIS.BDClasse

        ' Sets up the registration selector for every employee, with any cadastro type and any
        ' last situation, and allows selection.
        With CRLibMatric.MATRIC
            .Candidato = 0
            .Cadastro = CRSelMat80.crEnumTipoCadastro.cr0Todos
            .Pessoa = CRSelMat80.crEnumTipoPessoa.cr0Funcionario
            .Situacao = CRSelMat80.crEnumUltimaSituacao.cr2Todos
            .PermiteSelecao = True
        End With


        sSql = "Select distinct CodEscala, Descricao from CPA_ESCALA WHERE CodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "' order by Descricao"
        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
        With Me.LstEscala
            .Clear()
            While Not rs.EOF
                ' Scale code padded or cut to 10 characters before " - " and the description.
                .AddItem(Strings.Left(rs.Fields("CodEscala").Value & Space(10), 10) & " - " & rs.Fields("Descricao").Value)
                rs.MoveNext()
            End While
        End With
        rs.Close()

        ' If the registration selector cannot start, the form unloads here, so cost centers and
        ' the competence dates are never loaded.
        If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If

        'COLOCA OS Centro de Custos NO LIST DE CENTROS DE CUSTOS
        With oCCusto
            ' Same read-until-Retorno pattern as the lotations, with cost-center codes padded to
            ' 17 characters.
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCCusto
            .TotalSet = True
            .MontaSet(crEnumCCustoSelectSet.cr0CCusto)
            Me.LstCentroCusto.Clear()
            Do While oCCusto.Retorno = 0
                Me.LstCentroCusto.AddItem(Strings.Left(.CodCentroCusto & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumCCustoSelectSet.cr0CCusto)
            Loop
        End With

        If L_LIB.fVerificaParametros Then
            Me.optAbrangencia(0).Enabled = False
        End If
        Dim iAux As Integer
        ' iAux only receives whatever sGeraTabDetalhe writes back; its value is not used
        ' afterwards.
        Call L_LIB.sGeraTabDetalhe(iAux)

        ' The active competence gets a slash after its fourth character to match the mask.
        mskCompet.Text = VBLibrary.VB6Methods.Format6(L_LIB.fBuscaCompAtiva, "@@@@/@@")
        ' Called directly because no focus event fires at load; this fills txDataInicial and
        ' txDataFinal from the competence.
        mskCompet_LostFocus()
    End Sub
    ''' <summary>
    ''' Restores the default option choices, clears the subdivision number and text, and deselects
    ''' every item in the occurrence, branch, lotation, position and scale lists.
    ''' </summary>
    Private Sub pLimpaTela()
        Dim I As Integer

        Me.MskHora.Text = "00:00"
        chkExportacao.Value = System.Windows.Forms.CheckState.Unchecked
        chkExportaXLS.Checked = False
        optRel(1).Value = True
        optAbono(0).Value = True
        optAbrangencia.Item(1).Value = True
        optQbr(1).Value = True
        chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
        chkPaginaNovaLotacao.Value = System.Windows.Forms.CheckState.Unchecked
        chkDesabilitadas.Value = System.Windows.Forms.CheckState.Unchecked
        Check1.Value = System.Windows.Forms.CheckState.Unchecked


        Me.nroPrm = 0
        txSubDvLot.Text = ""
        With Me.lstOcorrencias
            For I = 0 To .ListCount - 1
                .Selected(I) = False
            Next
        End With
        With Me.lstFilial
            For I = 0 To .ListCount - 1
                .Selected(I) = False
            Next
        End With
        With Me.lstLotacao
            For I = 0 To .ListCount - 1
                .Selected(I) = False
            Next
        End With

        With Me.LstCargo
            For I = 0 To .ListCount - 1
                .Selected(I) = False
            Next
        End With

        With Me.LstEscala
            For I = 0 To .ListCount - 1
                .Selected(I) = False
            Next
        End With
    End Sub
    ''' <summary>
    ''' Fills lstFilial with the enabled branches of the current company; a branch counts as enabled
    ''' when filHabilitado is 0 or null.
    ''' </summary>
    Private Sub sListaFilial()
        On Error GoTo Err_sListaFilial

        Dim Rst As ADODB.Recordset
        Dim sSql As String
        Dim iRetorno As Short

        sSql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        Me.lstFilial.Clear()
        ' Restricted users (level above 0 with a restriction type above 1) see only branches
        ' linked to one of their profiles, matched on the upper-cased user name.
        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then
            sSql = sSql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSql = sSql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSql = sSql & " AND F.filNroFilial = PF.NroFilial"
            sSql = sSql & " AND F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSql = sSql & " AND PF.CodPerfil IN "
            sSql = sSql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSql = sSql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
        Else
            sSql = sSql & " FROM FILIAL F"
            sSql = sSql & " WHERE F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            sSql = sSql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        sSql = sSql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        Rst = CR77LibLogin.HSIS.BDConexao.Execute(sSql)

        ' Branch numbers are left-padded to four digits, so 7 becomes "0007", followed by " - "
        ' and the name.
        Do While Not Rst.EOF
            'Filiais
            Me.lstFilial.AddItem(Strings.Right("0000" & Rst.Fields("FilNroFilial").Value, 4) & " - " & Rst.Fields("filNomeFilial").Value)
            Rst.MoveNext()
        Loop
Exit_Procedure:
        ' Rst is still Nothing if the error happened before Execute, so only an opened recordset
        ' is closed.
        If Rst Is Nothing = False Then Rst.Close()
        Rst = Nothing
        Exit Sub
Err_sListaFilial:
        ' A handler result of 5 resumes at the statement after the failure; anything else jumps to
        ' cleanup and ends loading.
        iRetorno = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If iRetorno = 5 Then
            Resume Next
        End If
        Resume Exit_Procedure

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next

    End Sub
    ''' <summary>
    ''' An empty code cell in column 0 clears the code and name boxes and sets the toolbar for that
    ''' state. Otherwise the code and name of the selected row are copied and the name box is
    ''' locked.
    ''' </summary>
    Private Sub Grid_Click() Handles Grid.Click

        Me.Grid.Col = 0
        If Me.Grid.Text = "" Then
            Me.TxCodigo.Text = ""
            Me.TxNome.Text = ""
            Me.CRTBAR2.CR_SetBarra("1222200")
            Exit Sub
        End If

        Me.Grid.Row = Me.Grid.RowSel
        Me.TxCodigo.Text = Me.Grid.Text
        Me.Grid.Col = 1
        Me.TxNome.Text = Me.Grid.Text
        Me.TxNome.Enabled = False

        CRTBAR2.CR_SetBarra("2112100")
    End Sub


    ''' <summary>
    ''' When iTipoTela is 1, every selected occurrence must share the same code. The first four
    ''' characters of each item are the zero-padded code, so "0012 - ..." gives 12. On the first
    ''' mismatch the user is warned and the item just clicked (ListIndex) is deselected.
    ''' </summary>
    Private Sub lstOcorrencias_Click() Handles lstOcorrencias.Click
        Dim I, sAux As Short
        Dim vAux As String = ""
        If iTipoTela = 1 Then
            If Me.lstOcorrencias.SelCount > 1 Then
                vAux = ""
                sAux = CShort(Me.lstOcorrencias.ListIndex)
                For I = 0 To Me.lstOcorrencias.ListCount - 1
                    If Me.lstOcorrencias.Selected(I) Then
                        If vAux = "" Then
                            ' vAux is a String holding the numeric code, so the comparison below
                            ' relies on late-bound conversion under Option Strict Off.
                            vAux = Val(Strings.Left(Me.lstOcorrencias.List(I), 4))
                        Else
                            If vAux <> Val(Strings.Left(Me.lstOcorrencias.List(I), 4)) Then
                                VBLibrary.VB6Methods.MsgBox6("Ocorrência diferente das selecionadas", MsgBoxStyle.Information, "AVISO")
                                Me.lstOcorrencias.Selected(sAux) = False
                                Exit Sub
                            End If
                        End If
                    End If
                Next I
            End If
        End If


    End Sub

    Private Sub lstOcorrencias_ItemCheck(ByRef Item As Short) Handles lstOcorrencias.ItemCheck

    End Sub

    Private Sub mskCompet_Change() Handles mskCompet.Change
        ' Validated only once all six digits are entered; a True result from CR_fValidaCompetencia
        ' is treated as invalid, so the message is shown and focus returns to the field.
        If VBLibrary.VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompet)) = 6 Then
            If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompet)) Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                Call Me.mskCompet.SetFocus()
            End If
        End If
    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        ' The year/month mask is applied only when the field gains focus.
        Me.mskCompet.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' A non-empty competence rebuilds the Oper period and shows its start and end; an empty one
    ''' blanks both dates.
    ''' </summary>
    Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompet) <> "" Then
            Call sMontaPeriodo()
            Me.txDataInicial.Text = Oper.DataInicio
            Me.txDataFinal.Text = Oper.DataTermino
        Else
            Me.txDataInicial.Text = ""
            Me.txDataFinal.Text = ""
        End If

    End Sub
    Private Sub sMontaPeriodo()
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompet) <> "" Then
            ' The period comes from the competence and the closing day in the registered
            ' parameters; Oper keeps the result for the caller to read.
            Call Oper.Monta(CRLib80.CRBiblioteca.GetTextBoxValue(Me.mskCompet), L_LIB.oRegParam.DiaFechamPonto)
        End If
    End Sub


    ''' <summary>
    ''' Option 0 enables hour entry and export, disables break 4, enables break 8 and forces break
    ''' 1. Any other option disables break 8, resets the hour to 00:00, and unchecks and locks both
    ''' export boxes.
    ''' </summary>
    Private Sub optRel_Click(ByRef Index As Short)
        If Index = 0 Then
            Me.optQbr(4).Enabled = False
            Me.optQbr(8).Enabled = True
            Me.optQbr(1).Value = True
            Me.MskHora.Enabled = True
            Me.chkExportacao.Enabled = True
            Me.chkExportaXLS.Enabled = True
        Else
            Me.optQbr(4).Enabled = True
            Me.optQbr(8).Enabled = False
            Me.MskHora.Text = "00:00"
            Me.MskHora.Enabled = False
            Me.chkExportacao.Enabled = False
            Me.chkExportaXLS.Enabled = False
            Me.chkExportacao.Value = System.Windows.Forms.CheckState.Unchecked
            Me.chkExportaXLS.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Picklist callback. A False Status clears what that picklist fills; True copies its two
    ''' return values. Index 0 is the lotation subdivision, stored in nroPrm and marked in
    ''' chkSubDivisao; index 1 is the consultation code and name, after which pBuscaFiltros runs.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Not Status Then
            Select Case Indice
                Case 0
                    Me.nroPrm = 0
                    Me.txSubDvLot.Text = ""
                    Me.chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
                Case 1
                    TxCodConsulta.Text = ""
                    TxNomeConsulta.Text = ""
            End Select
        Else

            Select Case Indice
                Case 0
                    Me.nroPrm = PL1.Retorno1
                    Me.txSubDvLot.Text = PL1.Retorno2
                    Me.chkSubDivisao.Value = System.Windows.Forms.CheckState.Checked

                Case 1
                    TxCodConsulta.Text = PL1.Retorno1
                    TxNomeConsulta.Text = PL1.Retorno2
                    pBuscaFiltros()
            End Select
        End If
        ' Restores the arrow pointer in both the clear and the fill cases.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Picklist errors go through the shared error handler with style 16, and the pointer is
        ' reset so it is not left busy.
        CR77Lib.oErr.CR_TrataErros(CodErro, (Descricao), 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    ''' <summary>
    ''' Only break 3 enables the subdivision picklist button and turns on a new page per lotation by
    ''' default. Subdivision is allowed only when BDClasse is 2 or less. Any other break clears the
    ''' subdivision text and unchecks and locks both boxes.
    ''' </summary>
    Private Sub optQbr_Click(ByRef Index As Short)
        If Index <> 3 Then
            Me.cmdPLst(0).Enabled = False
            Me.txSubDvLot.Text = ""
            Me.chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
            Me.chkPaginaNovaLotacao.Value = System.Windows.Forms.CheckState.Unchecked
            Me.chkSubDivisao.Enabled = False
            Me.chkPaginaNovaLotacao.Enabled = False
        Else
            Me.cmdPLst(0).Enabled = True
            Me.cmdPLst(0).SetFocus()
            If CR77LibLogin.HSIS.BDClasse > 2 Then
                Me.chkSubDivisao.Value = System.Windows.Forms.CheckState.Unchecked
                Me.chkSubDivisao.Enabled = False
            Else
                Me.chkSubDivisao.Enabled = True
            End If
            Me.chkPaginaNovaLotacao.Enabled = True
            Me.chkPaginaNovaLotacao.Value = System.Windows.Forms.CheckState.Checked

        End If
    End Sub

    ''' <summary>
    ''' Loads every occurrence into lstOcorrencias as a fixed-width line: a four-digit zero-padded
    ''' code, " - ", the description padded or cut to 100 characters, the union padded to 3
    ''' characters, then ";" and the person type. Code 12 becomes "0012", which is what
    ''' lstOcorrencias_Click reads back.
    ''' </summary>
    Private Sub sCarregaOcorrencias()
        On Error GoTo trata
        Dim oCadOco As New o77CadOcorrenciaNew
        Dim oOcorr As New o77Ocorrencia
        Dim I As Short

        With oCadOco
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
            .Carrega(0, 0, "XXX", "XX", True)
            For Each oOcorr In .Ocorrencias
                Me.lstOcorrencias.AddItem(Strings.Right(VBLibrary.VB6Methods.String6(4, "0") & oOcorr.Codigo, 4) & " - " & Strings.Left(oOcorr.Descricao & Space(100), 100) & Strings.Left(oOcorr.Sindicato & Space(3), 3) & ";" & oOcorr.TpPessoa)
            Next
        End With

finaliza:
        oCadOco = Nothing
        oOcorr = Nothing

        Exit Sub
trata:
        ' A return of 5 from the error display resumes at the next statement; otherwise both
        ' objects are released at finaliza.
        I = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sCarregaOcorrencias", 0)

        If I = 5 Then
            Resume Next
        End If
        Resume finaliza

    End Sub


End Class
