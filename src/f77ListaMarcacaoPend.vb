' Lets a supervisor review one employee's pending time-clock punches for a competence period,
' approve or reject them, and print a listing. Form_Load connects the data managers, starts the
' employee selector, fills the competence box and loads the list of employees who have pending
' punches. Choosing a badge (from that list, the selector or the search button) runs
' cmdBusca_Click, which builds the period bounds and fills List1 through sCarregaGrade.
' cmdProcessa_Click then parses fixed character positions of each selected List1 line, so the
' layout built in sCarregaGrade must not change. The employee in oPessoa, the period in oPeriodo
' and the shared oAFDTR3 record must be set by a search before processing runs.
Imports VBLibrary
Imports VBLibrary.VB6Support
Imports ADODB
Imports VBLibrary.VB6IOSupport

Imports CRLib80

Imports CRRelMgr80
Imports CRLibFAD80

Friend Class f77ListaMarcacaoPend
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Used only to read pending punches; the writes go through oAFDMgr, a second instance of the
    ''' same manager type.
    ''' </summary>
    Dim oCadMarc As New o77AFDGerenciador
    Dim oCadPes As New o77CadPessoa
    ''' <summary>
    ''' The employee found by the last search; cmdProcessa_Click and sPuxaDigitadas take its code
    ''' and PIS from here.
    ''' </summary>
    Dim oPessoa As New o77PessoaPto

    Dim sUsrPrivInd As String = ""
    Dim fLoading As Boolean

    ''' <summary>
    ''' True while CRMATR1_Resposta runs the search itself, so cmdBusca_Click does not push the same
    ''' person back into the selector.
    ''' </summary>
    Dim fPessoa As Boolean

    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Shared record: cmdProcessa_Click fills it per selected line and sPuxaDigitadas overwrites
    ''' its date and hour while reusing the other fields.
    ''' </summary>
    Dim oAFDTR3 As New o77AFDTR3
    Dim oAFDMgr As New o77AFDGerenciador

    ''' <summary>
    ''' Period start and end as dd/mm/yyyy text, set by cmdBusca_Click and reused to reload the grid
    ''' after processing.
    ''' </summary>
    Dim Di As String = ""
    Dim Df As String = ""
    Dim oPeriodo As New o77Periodo

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        OptAcao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptAcao_001, OptAcao_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    Private Sub cmdBusca_Click() Handles cmdBusca.Click

        ' Both checks must pass before the period is built, because CInt below fails on an empty
        ' competence.
        If txCracha.Text = "" Then
            oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            Exit Sub
        End If
        If GetTextBoxValue(txCompetencia) = "" Then
            oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If

        Me.MousePointer = vbHourglass
        With oPeriodo
            ' The period depends on the competence and the configured closing day, so the same
            ' competence gives different Di/Df when the closing day changes.
            .Monta(CInt(GetTextBoxValue(txCompetencia)), oRegParam.DiaFechamPonto)
            Di = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            Df = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With
        lblPeriodo.Caption = Di & " / " & Df

        oPessoa = oCadPes.BuscaCracha(txCracha.Text)
        ' Only a search started from the form updates the selector; the If body is empty, so the
        ' call is made only for its effect on CRMATR1.
        If Not fPessoa Then
            If CRMATR1.CR_SetPessoa(oPessoa.CodPessoa) Then
            End If
        End If
        sCarregaGrade(Di, Df)
        Me.MousePointer = vbArrow
    End Sub

    Private Sub cmdDesmTodas_Click() Handles cmdDesmTodas.Click
        If List1.ListCount < 1 Then Exit Sub
        For g_I As Int16 = 0 To List1.ListCount - 1
            List1.Selected(g_I) = False
        Next
    End Sub

    ''' <summary>
    ''' Applies the approve/reject choice to each selected punch. How the database is changed
    ''' depends on the PontoWEB and TipoOperacao digits stored in the list line. Both lists are
    ''' reloaded at the end, and the user must still run punch processing for the changes to take
    ''' effect.
    ''' </summary>
    Private Sub cmdProcessa_Click() Handles cmdProcessa.Click
        Dim sSql As String = ""
        Dim I As Int32
        Dim iAcao As Int16
        Dim iPontoWEB As Int16
        Dim iTipoOperacao As Int16
        Dim fIncluirDigitadas As Boolean = False
        Dim bSelect As Boolean = False

        'Validar se existe o caso de ter uma tripla combinada TAC / PONTO_WEB / TIPO_OPERAÇÃO
        'Dessa forma, bem compõe uma combinação não possível neste contexto.

        '                                               Se PONTO_WEB = SIM
        '       SITUAÇÃO        |   INCLUIR     |               EXCLUIR         |               DESCONSIDERAR           |

        '       APROVADA        |   ADIC REGISTRO      |           LE IMAGEM BDF       |
        '                                                       E UPDATE - SIT. APROVADA
        '       REPROVADA       |    EXCLUI REG DE TR3  |   EXCLUI REG DE TR3  |   UPDATE - SIT. REPROVADA

        '   Se PONTO_WEB = NAO
        '                                       REPROVADA (SEMPRE)

        '       SITUAÇÃO        |   INCLUIR     |               EXCLUIR         |               DESCONSIDERAR           |
        '       REPROVADA               |      -                        |       -                       |       UPDATE - SIT. REPROVADA         |

        For I = 0 To List1.ListCount - 1
            ' The first pass only checks whether anything is selected, so an empty selection
            ' writes nothing.
            If List1.Selected(I) Then
                bSelect = True
                Exit For
            End If
        Next I

        If Not bSelect Then
            VB6Methods.MsgBox6("Nenhuma marcação selecionada", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        bSelect = False

        ' OptAcao(0) means approve (Situacao 1); any other choice means reject (Situacao 2).
        If OptAcao(0).Value Then
            iAcao = 1
        Else
            iAcao = 2
        End If
        'Seta as configs iniciais, em ordem de Acao do Gestor, PontoWEB e Tipo de Operação, que serão tabeladas abaixo.
        For I = 0 To List1.ListCount - 1
            If List1.Selected(I) Then
                ' Offsets follow the line built in sCarregaGrade: the 15-character label puts the
                ' date at 16–25, two spaces and a 4-character hour at 28–31, a 100-character block
                ' at 32–131, PontoWEB at 132, TipoOperacao at 133, and the REP number in the last
                ' 17 characters.
                iPontoWEB = CType(Mid(List1.List(I), 132, 1), Int16)
                iTipoOperacao = CType(Mid(List1.List(I), 133, 1), Int16)

                With oAFDTR3
                    .Competencia = GetTextBoxValue(txCompetencia)
                    .DataMarcacao = Mid(List1.List(I), 16, 10)
                    .HoraMarcacao = Mid(List1.List(I), 28, 4)
                    .NroPIS = oPessoa.NroPIS
                    .NroFabricaREP = Trim(Strings.Right(List1.List(I), 17))
                    .PontoWEB = iPontoWEB
                    .Situacao = iAcao
                    .TipoOperacao = iTipoOperacao
                End With

                ' The decision is recorded on the web record first, whatever branch follows.
                oAFDMgr.AFDAtualizaTR3Web(oAFDTR3)

                ' Web punches: approval writes the TR3 record and rejection removes it. Neither
                ' path touches the day image or the pending-process table.
                If iPontoWEB = 1 Then
                    If iAcao = 1 Then 'Aprovada e Ponto
                        oAFDMgr.AFDGravaTR3(oAFDTR3)

                    Else    'Reprovada
                        oAFDMgr.AFDExcluiTR3Web(oAFDTR3, True)

                    End If
                Else 'Ponto Web = 0 ou repV
                    If iTipoOperacao = 0 Then 'Desconsiderar Antigas Digitadas
                        If iAcao = 1 Then
                            ' Approving a "desconsiderar" request flags the matching CPA_AFD_TR3
                            ' row by competence, PIS, date and hour. Rejecting it changes nothing
                            ' here.
                            sSql = "Update CPA_AFD_TR3 set Desconsidera = 1 " _
                                    & "Where Competencia = " & oAFDTR3.Competencia _
                                    & " and NroPIS = '" & Replace(oPessoa.NroPIS, "'", "''") & "'"
                            sSql &= " and DataMarcacao = " & oLib.CR_fFormatData(oAFDTR3.DataMarcacao, HSIS.BDClasse)
                            sSql &= " and HoraMarcacao = '" & Replace(oAFDTR3.HoraMarcacao, "'", "''") & "'"

                            HSIS.BDConexao.Execute(sSql)
                            'Registra Auditoria
                            oAudit.CR_Registra("Marcação Desconsiderada Cracha-Dia-Marcação: " & oPessoa.Cracha & _
                                             " - " & oAFDTR3.DataMarcacao & " - " & VB6Methods.Format6(oAFDTR3.HoraMarcacao, "00:00", 0, 0))
                        End If


                    ElseIf iTipoOperacao = 1 Then 'Incluir Antigas
                        If iAcao = 1 Then 'Aprovada
                            oAFDMgr.AFDGravaTR3(oAFDTR3)
                        End If

                    Else  'Excluir 

                        ' Typed punches are copied only once per processing run. sPuxaDigitadas
                        ' overwrites oAFDTR3's date and hour, so they are restored from the
                        ' current list line before the exclusion.
                        If Not fIncluirDigitadas Then
                            sPuxaDigitadas()
                            fIncluirDigitadas = True
                            oAFDTR3.DataMarcacao = Mid(List1.List(I), 16, 10)
                            oAFDTR3.HoraMarcacao = Mid(List1.List(I), 28, 4)
                        End If
                        If iAcao = 1 Then  'Aprovada
                            oAFDMgr.AFDExcluiTR3Web(oAFDTR3, True)
                        End If
                    End If

                    ' For approved non-web punches, the day's image is flagged as edited and the
                    ' day is queued for reprocessing.
                    If iAcao = 1 Then   'Aprovada
                        Dim iIndice As Int16
                        Dim sWhere As String
                        ' The index is the position of the punch date inside the period built by
                        ' the last search.
                        iIndice = oPeriodo.GetIndice(oAFDTR3.DataMarcacao)

                        sWhere = String.Format("WHERE CodPessoa = {0} And Competencia = {1} And Indice = {2}", oPessoa.CodPessoa, oAFDTR3.Competencia, iIndice)

                        Dim sHora As String = Replace(oAFDTR3.HoraMarcacao, "'", "''")
                        ' Looks for the punch hour in any of the twelve entry/exit slots of the
                        ' employee's web image for this competence.
                        sSql = String.Format("Select * From WEB_CPA_IMAGEM_PONTO WHERE CodPessoa = {0} And Competencia = {1} ", oPessoa.CodPessoa, oAFDTR3.Competencia)
                        sSql &= String.Format(" And (T1Entrada = '{0}' Or T1Saida = '{1}' Or T2Entrada = '{2}' Or T2Saida = '{3}'", sHora, sHora, sHora, sHora)
                        sSql &= String.Format(" Or TEEntrada  = '{0}' Or TESaida = '{1}'  Or T4Entrada = '{2}' Or T4Saida = '{3}'", sHora, sHora, sHora, sHora)
                        sSql &= String.Format(" Or T5Entrada = '{0}' Or T5Saida = '{1}' Or T6Entrada = '{2}' Or T6Saida = '{3}')", sHora, sHora, sHora, sHora)

                        'tenta atualizar imagem apontando para o dia corerto
                        If HSIS.BDConexao.Execute(sSql & " And Indice = " & iIndice, , 0).EOF = False Then
                            ' A match on the punch's own day flags that day's CPA_IMAGEM_PONTO
                            ' row, using sWhere as built above.
                            sSql = String.Format("UPDATE CPA_IMAGEM_PONTO Set Editada = 2 {0}", sWhere)
                            HSIS.BDConexao.Execute(sSql)

                        Else
                            'tenta atualizar imgaem apontando para o dia anterior
                            iIndice = iIndice - 1
                            ' Otherwise the punch may belong to the previous day's image. If so,
                            ' that day is flagged and sWhere is rebuilt for it.
                            If HSIS.BDConexao.Execute(sSql & " And Indice = " & iIndice, , 0).EOF = False Then
                                sWhere = String.Format("WHERE CodPessoa = {0} And Competencia = {1} And Indice = {2}", oPessoa.CodPessoa, oAFDTR3.Competencia, iIndice)
                                sSql = String.Format("UPDATE CPA_IMAGEM_PONTO Set Editada = 2 {0}", sWhere)
                                HSIS.BDConexao.Execute(sSql)
                            Else
                                ' With no match on either day the index returns to the punch's own
                                ' day; sWhere was never changed in this path.
                                iIndice = iIndice + 1

                            End If
                        End If

                        ' Deleting before inserting leaves one pending row per person, competence
                        ' and index, even when several punches of the same day are approved.
                        ' DiaPendente always holds the punch date, even when the index is the
                        ' previous day.
                        sSql = String.Format("DELETE FROM CPA_PROC_PENDENTE {0}", sWhere)
                        HSIS.BDConexao.Execute(sSql)

                        sSql = String.Format("INSERT INTO CPA_PROC_PENDENTE (Competencia, CodPessoa, Indice, DiaPendente, Origem) VALUES ({0}, {1},{2}, {3}, 2)", _
                                             oAFDTR3.Competencia, oPessoa.CodPessoa, iIndice, oLib.CR_fFormatData(oAFDTR3.DataMarcacao, HSIS.BDClasse))
                        HSIS.BDConexao.Execute(sSql)

                    End If

                End If

            End If
        Next
        sCarregaGrade(Di, Df)
        sCarregaLista()
        VB6Methods.MsgBox6("Processamento concluído!" & vbCrLf & "ATENÇÃO : É necessário efetuar o processamento das marcações para que as alterações entrem em vigor.", MsgBoxStyle.Information, "AVISO")
    End Sub

    Private Sub cmdSelTodas_Click() Handles cmdSelTodas.Click
        If List1.ListCount < 1 Then Exit Sub
        For g_I As Int16 = 0 To List1.ListCount - 1
            List1.Selected(g_I) = True
        Next
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        If Status Then
            oPessoa = oCadPes.BuscaPessoa(CRMATR1.CR_oCodPessoa)
            If Not oPessoa Is Nothing Then
                txCracha.Text = oPessoa.Cracha
                fPessoa = True
                cmdBusca_Click()
                fPessoa = False
            End If
        Else
            txCracha.Text = ""
            List1.Clear()
            fPessoa = False
        End If
    End Sub

    ''' <summary>
    ''' Report1 is recreated on every click. Any error jumps to ERRO_Renamed, shows the message and
    ''' resumes at SAI, which restores the cursor.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo ERRO_Renamed

        Dim sSQL As String = ""

        Report1 = New CRGerenciadorRelatorios
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "IMPRIME"

                'Inclusão de menu de impressão das marcações Pendentes

                Me.MousePointer = vbHourglass

                'Realiza o logon do relatório 
                Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

                ' Restricts the report to the typed competence and the current company; the text
                ' is a report selection formula, not SQL.
                sSQL = "{WEB_CPA_AFD_TR3.COMPETENCIA} = " & GetTextBoxValue(txCompetencia)
                sSQL &= " and {EMPRESA.EMPCODEMPRESA} = '" & HSIS.CodEmpresa & "'"


                Report1.SelectionFormula = sSQL

                'Envia campos fórmula 

                Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
                Report1.SetFormula("Compet= '" & txCompetencia.Text & "'", 2)

                ' The report file name is built by CR_f76MontaNomeExterno, and Action(1) runs the
                ' report, showing the report's own error on failure.
                Report1.ReportFileName = CR_f76MontaNomeExterno("ptoListaApWEB.rpt", True, 0)

                'Executa o relatório on-line
                If Not Report1.Action(1) Then
                    Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
        End Select
SAI:
        Me.MousePointer = vbArrow
        Exit Sub
ERRO_Renamed:
        CR_s77ExibeMsg(Err, "Operação")
        Resume SAI
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        ' The second argument is 0 here and 1 in Form_Unload, around the form's left position.
        CR_s77SetLeftPos(Me, 0)

        sUsrPrivInd = A_Priv.MARCPENDTE
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = False

        CRTBAR1.CR_SetBarra("0000001")

        fPessoa = False
        ' Each manager gets the database class and a connection before any query; all three are
        ' used later without further setup.
        oCadMarc.BDClasse = HSIS.BDClasse
        SetaConexao(oCadMarc.BDConexao)

        oCadPes.BDClasse = HSIS.BDClasse
        SetaConexao(oCadPes.BDConexao)

        oAFDMgr.BDClasse = HSIS.BDClasse
        SetaConexao(oAFDMgr.BDConexao)


        ' The selector offers all registration types, natural persons only, and active people
        ' only.
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.Todos
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crPessoaFisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crAtiva
            .PermiteSelecao = True
        End With

        ' Without a working selector the form cannot choose an employee, so it closes.
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            VB6Methods.Unload6(Me)
            Exit Sub
        End If
        ' The "####\/##" mask shows the active competence as year/month, e.g. 202403 becomes
        ' "2024/03".
        txCompetencia.Text = VB6Methods.Format6(fBuscaCompAtiva(), "####\/##", 0, 0)

        sCarregaLista()

    End Sub

    ''' <summary>
    ''' Fills List1 with the employee's punches for the competence and period, using the status
    ''' filter chosen in the option buttons. Each line is fixed width so cmdProcessa_Click can read
    ''' the values back by position.
    ''' </summary>
    Private Sub sCarregaGrade(ByVal pDi As String, ByVal pDf As String)
        On Error GoTo ERRO_Renamed
        Dim lPto As New Collection
        Dim sSituacao As String = ""
        Dim sTipoOperacao As String = ""
        Dim oAFDTR3 As o77AFDTR3
        Dim iPontoWeb As Int16 = 0

        Me.MousePointer = vbHourglass
        fLoading = True

        List1.Clear()
        ' Filter code sent to the manager: 0 pending, 1 approved, 2 reprovadas, 3 all. If several
        ' buttons are checked, the last check wins.
        If OptPendentes.Checked = True Then
            iPontoWeb = 0
        End If
        If OptAprovadas.Checked = True Then
            iPontoWeb = 1
        End If
        If OptReprovadas.Checked = True Then
            iPontoWeb = 2
        End If

        If OptTodas.Checked = True Then
            iPontoWeb = 3
        End If


        With oCadMarc
            ' The query uses the badge text as typed, not oPessoa.
            .Competencia = CType(GetTextBoxValue(txCompetencia), Integer)
            .DataInicio = pDi
            .DataFim = pDf
            lPto = .BuscaMarcacoesPendentes(txCracha.Text, iPontoWeb)
        End With

        For Each oAFDTR3 In lPto
            iPontoWeb = iPontoWeb + 1
            With oAFDTR3
                ' A Situacao outside 0–2 keeps the text from the previous punch.
                If .Situacao = 0 Then
                    sSituacao = "Pendente"
                ElseIf .Situacao = 1 Then
                    sSituacao = "Aprovada"
                ElseIf .Situacao = 2 Then
                    sSituacao = "Reprovada"
                End If

                If .TipoOperacao = 0 Then
                    sTipoOperacao = "Desconsiderar"
                ElseIf .TipoOperacao = 1 Then
                    ' Both labels are padded to 13 characters, the length of "Desconsiderar", so
                    ' the bracketed columns line up. Any TipoOperacao other than 0 or 1 is shown
                    ' as Excluir.
                    sTipoOperacao = "Incluir      "
                Else
                    sTipoOperacao = "Excluir      "
                End If


                ' The block after the hour is cut or padded to exactly 100 characters, so PontoWEB
                ' lands at 132 and TipoOperacao at 133. This holds only if both are single digits
                ' and the hour is four characters; the REP number is padded to 17 for the
                ' right-hand read.
                List1.AddItem("Data Marcação: " & VB6Methods.Format6(.DataMarcacao, "dd/mm/yyyy", 0, 0) & "  " & _
                                    .HoraMarcacao & Strings.Left(" [" & sTipoOperacao & "] [" & sSituacao & "]" & Space(100), 100) & _
                                    .PontoWEB & .TipoOperacao & Strings.Left(.NroFabricaREP & Space(17), 17), -1)

            End With

            ' Lets the form repaint and handle events during long loads.
            VB6Methods.DoEvents6()
        Next
SAI:
        fLoading = False
        Me.MousePointer = vbArrow
        Exit Sub
ERRO_Renamed:
        CR_s77ExibeMsg(Err, "Carga da Tela")
        Resume SAI
    End Sub

    ''' <summary>
    ''' Errors are ignored so the form always closes; the saved position and the released objects
    ''' follow.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        CR_s77SetLeftPos(Me, 1)

        oCadMarc = Nothing
        oCadPes = Nothing
        oPessoa = Nothing

    End Sub

    ''' <summary>
    ''' sCarregaLista pads the name to 120 characters and appends the badge, so the last 20
    ''' characters trimmed give the badge when it has 20 characters or fewer.
    ''' </summary>
    Private Sub ListCol_Click() Handles ListCol.Click
        Dim I As Int16
        For I = 0 To ListCol.ListCount - 1
            If ListCol.Selected(I) Then
                ' The list is disabled during the search so further clicks cannot start a search
                ' inside another one.
                ListCol.Enabled = False
                txCracha.Text = Trim(Strings.Right(ListCol.List(I), 20))
                cmdBusca_Click()
                ListCol.Enabled = True
            End If
        Next
    End Sub

    Private Sub txCracha_Change() Handles txCracha.Change
        ' An empty badge clears the grid and the selector, so a later processing run has no lines
        ' to act on.
        If txCracha.Text = "" Then
            List1.Clear()
            CRMATR1.CR_Reset()
        End If

    End Sub

    ''' <summary>
    ''' Copies typed punches from the employee's day images into TR3 records. Controle holds one
    ''' character per slot, in this order: T1Entrada, T1Saida, T2Entrada, T2Saida, TEEntrada,
    ''' TESaida, T4Entrada, T4Saida, T5Entrada, T5Saida, T6Entrada, T6Saida. A "2" in position i
    ''' writes that slot's time with the row's date; for example, Controle "02…" writes the T1Saida
    ''' time.
    ''' </summary>
    Private Sub sPuxaDigitadas()
        Dim sWhere As String = ""
        Dim rBDF As ADODB.Recordset
        Dim sSQL As String = "select * from cpa_imagem_ponto"
        Dim i As Int16

        sWhere = sWhere & " Where Competencia = " & GetTextBoxValue(txCompetencia)
        sWhere = sWhere & " and codpessoa=" & oPessoa.CodPessoa
        ' The LIKE filter only preselects rows; the loop below checks each position.
        sWhere = sWhere & " and controle like '%2%'"
        sSQL = sSQL & sWhere
        rBDF = HSIS.BDConexao.Execute(sSQL, , 0)

        Do While Not rBDF.EOF
            For i = 1 To 12
                Select Case Mid(rBDF.Fields("Controle").Value, i, 1)
                    Case "2"
                        oAFDTR3.DataMarcacao = CType(rBDF.Fields("DataMarcada").Value, String)
                        Select Case i
                            Case 1
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T1Entrada").Value, String)
                            Case 2
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T1Saida").Value, String)
                            Case 3
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T2Entrada").Value, String)
                            Case 4
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T2Saida").Value, String)
                            Case 5
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("TEEntrada").Value, String)
                            Case 6
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("TESaida").Value, String)
                            Case 7
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T4Entrada").Value, String)
                            Case 8
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T4Saida").Value, String)
                            Case 9
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T5Entrada").Value, String)
                            Case 10
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T5Saida").Value, String)
                            Case 11
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T6Entrada").Value, String)
                            Case 12
                                oAFDTR3.HoraMarcacao = CType(rBDF.Fields("T6Saida").Value, String)
                        End Select

                        ' Competence, PIS, REP, PontoWEB, situation and operation are left as
                        ' cmdProcessa_Click set them, so each copied punch carries the current
                        ' list line's values.
                        oAFDMgr.AFDGravaTR3(oAFDTR3)

                End Select
            Next i

            rBDF.MoveNext()

        Loop
        rBDF.Close()


    End Sub
    ''' <summary>
    ''' Fills ListCol with the distinct employees of the current company who have still-pending
    ''' punches (Situacao 0) in the typed competence. Employees whose last situation is '3' are
    ''' excluded.
    ''' </summary>
    Public Sub sCarregaLista()

        Dim rLista As ADODB.Recordset
        Dim sSQL As String = ""

        ListCol.Clear()
        If txCompetencia.Text <> "" Then
            sSQL = "select distinct mteNomeExtenso, Cracha from web_cpa_afd_tr3, MATRICULA_EXTERNA, PESSOA_FISICA, CPA_PESSOA "
            sSQL = sSQL & " Where NroPIS = pfiPISNumeroDigito"
            sSQL = sSQL & " and pfiCodPessoa=mteCodPessoa"
            sSQL = sSQL & " and pfiCodPessoa=CodPessoa"
            sSQL = sSQL & " and mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            sSQL = sSQL & " and Competencia=" & oModObj.GetTextBoxValue(txCompetencia)
            sSQL = sSQL & " and mteUltSituacao <> '3'"
            sSQL = sSQL & " and Situacao=0"
            ' This column is checked before use because it may not exist in every database; when
            ' it does, rows pending supervisor approval are left out.
            If oModObj.CR_f77ExisteColunaTabela("WEB_CPA_AFD_TR3", "PendenteAprovGestor") Then
                sSQL = sSQL & " and PendenteAprovGestor <>1"
            End If
            sSQL = sSQL & " order by mteNomeExtenso"

            rLista = HSIS.BDConexao.Execute(sSQL, , 0)

            If Not rLista.EOF Then
                Do While Not rLista.EOF
                    ' The name is padded to 120 characters with the badge at the end, the layout
                    ' that ListCol_Click reads from the right.
                    ListCol.AddItem(Strings.Left(rLista.Fields("mteNomeExtenso").Value & Space(120), 120) & rLista.Fields("Cracha").Value, -1)
                    rLista.MoveNext()
                Loop
            End If

        End If

    End Sub

    ''' <summary>
    ''' Changing the status filter repeats the search only when a badge is filled in; the same holds
    ''' for the three handlers below.
    ''' </summary>
    Private Sub OptPendentes_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptPendentes.CheckedChanged
        If txCracha.Text <> "" Then
            cmdBusca_Click()
        End If
    End Sub

    Private Sub OptTodas_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptTodas.CheckedChanged
        If txCracha.Text <> "" Then
            cmdBusca_Click()
        End If
    End Sub

    Private Sub OptAprovadas_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptAprovadas.CheckedChanged
        If txCracha.Text <> "" Then
            cmdBusca_Click()
        End If
    End Sub

    Private Sub OptReprovadas_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles OptReprovadas.CheckedChanged
        If txCracha.Text <> "" Then
            cmdBusca_Click()
        End If
    End Sub
End Class
