' Exports computed attendance movements into payroll movement records, grouped into one lot per
' company. The user types a competence, which builds the period in Oper and fills the date fields,
' and picks a payroll sheet, which loads its parameters into F_MOV. The user also marks companies,
' branches, lotações, rubrics and person types, and may give a badge. cmdExporta then checks these
' inputs and turns the selections into filter strings. It runs two summing phases through oCadMov
' and a writing phase that saves each movement through o76Movimento and each company lot through
' oMovimLote, then writes an audit line. F_MOV and Oper must be filled before the export runs. The
' iSelEmpresa flag makes the branch and lotação lists reload for newly marked companies.
Imports ADODB
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6.Adodc
Imports CRLib80
Imports CRCusLib80.CRCustom

Partial Friend Class f77ExportaMovimentoNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Payroll sheet parameters shared by the whole form. fCarregaParamCalc sets the competence,
    ''' both sheet codes, the validity dates and the closed flag. cmdExporta copies these into every
    ''' movement and lot it writes, and PL1_Change reads them to fill the labels.
    ''' </summary>
    Friend Structure TD_RegMov
        Public NroMat As Integer
        Public CodEmp As String
        Public NroFilial As Short
        Public TpPessoa As String
        Public CodFolha As String
        Public CodFolhaAprop As String
        Public Compet As Integer
        Public DtIniVig As Object
        Public DtFimVig As Object
        Public Rubrica As Short
        Public DtLanc As Object
        Public Lotac As String
        Public CCusto As String
        Public Refer As Double
        Public Valor As Double
        Public FolhaEncerrada As Short
    End Structure

    ''' <summary>
    ''' Keeps its default values until a sheet is picked in PL1, so an export run before that writes
    ''' empty sheet codes and dates.
    ''' </summary>
    Private F_MOV As TD_RegMov
    Private oCadMov As New o77CadMovimentoApurado
    Private oCadPes As New o77CadPessoa
    Private oCadOcor As New o77CadOcorrenciaNew
    Private oOcor As New o77Ocorrencia
    ''' <summary>
    ''' Period of the typed competence, rebuilt by sMontaPeriodo. The export checks the dates
    ''' against its DataInicio and DataTermino. In the cross-competence branch of cmdExporta it is
    ''' rebuilt for the previous month and stays that way until the competence changes again.
    ''' </summary>
    Private Oper As New o77Periodo
    ''' <summary>
    ''' Last person found, either by badge in cmdBusca_Click or through the CRMATR1/CRMATR2
    ''' controls.
    ''' </summary>
    Private oPessoa As o77PessoaPto
    Private sUsrPrivInd As String = ""
    Private fLoading As Boolean
    ''' <summary>
    ''' True once the person came from CRMATR1 or has code 0. While it is set, cmdBusca_Click does
    ''' not push the person back into CRMATR1. txCracha_GotFocus clears it.
    ''' </summary>
    Private fPessoa As Boolean
    Private mCompet As Integer
    Private mCracha As String = ""
    Private mIUP As Integer
    Private sCdAgrMatr As String = ""
    ''' <summary>
    ''' Set by PL1_Change when the picked sheet's third column is "2", and passed to CarregaColabs
    ''' and CarregaNew.
    ''' </summary>
    Private bIncluiDem As Boolean

    Private oLot As New o76Lotacao
    Private oFilial As New o76Filial
    ''' <summary>
    ''' Set to 1 by a click on the company list. SSTab_Click resets it to 0 after it rebuilds the
    ''' branch and lotação lists.
    ''' </summary>
    Private iSelEmpresa As Short
    Private Sql As String = ""
    ''' <summary>
    ''' Quoted, comma-separated company list such as "'0001','0002'", rebuilt by sListaFilial and
    ''' sListaLotacao for their IN clauses.
    ''' </summary>
    Private EmpSel As String = ""

    ''' <summary>
    ''' Recordset shared by the three list loaders. Each loader closes it and sets it to Nothing on
    ''' the way out, so it is never left open between calls.
    ''' </summary>
    Dim dsetaux As ADODB.Recordset
    Dim sCons As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' SSTab_Click has no Handles clause, so the handler is attached here in the constructor.
        AddHandler SSTab.Click, AddressOf SSTab_Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub
    ''' <summary>
    ''' Entry point used by callers. A positive competence is written to the field and locked.
    ''' Assigning the text goes through the Change handler, which builds the period when the value
    ''' has six digits. A non-empty badge runs the search at once and locks the person tab. The form
    ''' is shown only after this setup.
    ''' </summary>
    Public Sub Exibe(ByVal pCompet As Integer, ByVal pCracha As String)

        txCompetencia.Enabled = True
        SSTabPes.Enabled = True
        mCompet = pCompet
        If mCompet > 0 Then
            txCompetencia.Text = CStr(mCompet)
            txCompetencia.Enabled = False

        End If

        mCracha = pCracha
        If mCracha <> "" Then
            txCracha.Text = mCracha
            cmdBusca_Click()
            SSTabPes.Enabled = False
        End If

        MyBase.Show(0, Nothing)
        ZOrder(0)
    End Sub
    ''' <summary>
    ''' TxCompFolha is editable only while the box is checked. Otherwise it keeps the value copied
    ''' from the competence field.
    ''' </summary>
    Private Sub Check1_Click() Handles Check1.Click
        If Check1.Value = 1 Then
            TxCompFolha.Enabled = True
        Else
            TxCompFolha.Enabled = False
        End If
    End Sub
    ' Saindo da aba Empresa depois de mudar as empresas marcadas (iSelEmpresa), as filiais e as
    ' lotações são listadas de novo para elas.
    Private Sub SSTab_Click(ByRef PreviousTab As Short)
        If SSTab.Tab > 0 And iSelEmpresa = 1 Then
            sListaFilial()
            sListaLotacao(0)
            iSelEmpresa = 0
        End If
    End Sub
    ''' <summary>
    ''' Lists lotações of P_EmpLotac through oLot, all of them when the box is checked (LotAtiva 0)
    ''' and only active ones otherwise (LotAtiva 1). It reads records until Retorno is no longer 0.
    ''' Each item is the code padded to 17 characters, then " - " and the name, with no company
    ''' prefix.
    ''' </summary>
    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click

        With oLot
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            .LotAtiva = If(chkDesabilitadas.Value = 1, 0, 1)
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotac.Clear()

            Do While oLot.Retorno = 0
                lstLotac.AddItem(Strings.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao, -1)

                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With
    End Sub
    ''' <summary>
    ''' Finds the person by badge and shows an error when the field is empty or no person is
    ''' returned. A person with code 0 sets fPessoa, which resets CRMATR1 instead of positioning it.
    ''' If CR_SetPessoa raises Resposta, that handler sets fPessoa before calling back here, so the
    ''' second pass skips CR_SetPessoa and the calls stop.
    ''' </summary>
    Private Sub cmdBusca_Click() Handles cmdBusca.Click

        If txCracha.Text = "" Then
            CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            Exit Sub
        End If
        With oCadPes
            oPessoa = .BuscaCracha(txCracha.Text)
            If oPessoa Is Nothing Then
                CR77Lib.oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
                Exit Sub
            End If
        End With
        If oPessoa.CodPessoa = 0 Then
            fPessoa = True
        End If
        If Not fPessoa Then
            If CRMATR1.CR_SetPessoa(oPessoa.CodPessoa) Then
            End If
        Else
            If oPessoa.CodPessoa = 0 Then
                CRMATR1.CR_Reset()
            End If
        End If
        ' A new badge search always empties the collaborator list built through CRMATR2.
        cmdLimpaColab_Click()
    End Sub
    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim i As Short
        ' The list is hidden while the loop runs so it does not redraw after each item. The other
        ' mark and unmark buttons do the same.
        lstLotac.Visible = False

        For i = 0 To lstLotac.Items.Count - 1
            lstLotac.SetSelected(i, False)
        Next

        lstLotac.Visible = True
    End Sub
    ''' <summary>
    ''' Runs the whole export. It checks the inputs, builds the filter strings, then runs phase 1
    ''' (sum movements of people already in the movement table), phase 2 (sum movements of people
    ''' returned by CarregaNew) and phase 3 (save each movement and each company lot). Every path
    ''' that reaches L0005 ends by showing "Processo Concluído", including stops and lot errors.
    ''' Only an empty phase 2 and the early input checks leave without it.
    ''' </summary>
    Private Sub cmdExporta_Click() Handles cmdExporta.Click
        Dim oMov As New o76Movimento
        Dim oMovLo As New oMovimLote
        Dim oMovs As New Collection
        Dim oMovimApurAux As o77MovimentoApurado
        Dim oDsetaux As ADODB.Recordset
        Dim sEmp As String = "" 'carga tabela
        Dim sFil As String = "" 'carga tabela
        Dim sLot As String = "" 'carga tabela
        Dim sRubr As String = ""
        Dim sTpPess As String = ""
        Dim sEmpLote As String = ""
        Dim sLotac As String = ""
        Dim i As Short
        Dim b As Short
        ' Running total of the lot for the current company. It is reset each time the company
        ' changes.
        Dim iTotValor As Integer
        Dim iCodPess As Integer
        Dim Percent As Double
        Dim j As Short
        Dim k As Short
        ' Person codes summed in phase 2. Index 0 stays unused, and entries run from 1 to k, grown
        ' by ReDim Preserve.
        Dim vAuxMovim() As Object
        Dim sCompetencia As String = ""
        Dim sDtInicio As String = ""
        Dim sDtFim As String = ""
        Dim iPerIni As Short = 0
        Dim iPerFim As Short = 0
        Dim SCompFol As String = ""

        ' At least one company must be selected; otherwise the company tab is brought to the
        ' front.
        If lstEmpresa.SelCount = 0 Then
            MsgBox6("Nenhuma empresa selecionada!", MsgBoxStyle.Critical, "Crítica")
            SSTab.Tab = 0
            Exit Sub
        End If

        Dim pCompIni As Integer = CInt(CRBiblioteca.GetTextBoxValue(txCompetencia))
        Dim pCompFim As Short = 0
        If Not L_LIB.fVerificaCompetencia(pCompIni, pCompFim) Then
            MsgBox6("Competência encerrada para alterações, para o processamento habilite a competência na listagem de competências.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        If Trim(Me.txIdProc.Text) = "" Then
            MsgBox6("Informe o Código de identificação do lote", MsgBoxStyle.Information, "AVISO")
            Me.txIdProc.SetFocus()
            Exit Sub
        End If
        If Trim(Me.txDenomLote.Text) = "" Then
            MsgBox6("Informe o nome de identificação do lote", MsgBoxStyle.Information, "AVISO")
            Me.txDenomLote.SetFocus()
            Exit Sub
        End If

        If CStr(txCompetencia.Text) = "" Then
            MsgBox6("Informe a Competência", MsgBoxStyle.Information, "AVISO")
            txCompetencia.SetFocus()
            Exit Sub
        End If
        If txDataInicial.Text = "" Then
            MsgBox6("Informe a Data Inicial", MsgBoxStyle.Information, "AVISO")
            txDataInicial.SetFocus()
            Exit Sub
        End If

        If txDataFinal.Text = "" Then
            MsgBox6("Informe a Data Final", MsgBoxStyle.Information, "AVISO")
            txDataFinal.SetFocus()
            Exit Sub
        End If
        ' These checks compare against Oper, so the competence must have been typed first (Change
        ' or LostFocus builds Oper). The end date must fall inside the competence, and the start
        ' date must not pass its end.
        If CDate6(txDataInicial.FormattedText) > CDate6(txDataFinal.FormattedText) Then
            MsgBox6("Data inicial deve ser menor ou igual a data final.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        If CDate6(txDataFinal.FormattedText) > CDate6(Oper.DataTermino) Then
            MsgBox6("Data Final não pode ser maior que a data Final da competência selecionada", MsgBoxStyle.Information, "AVISO")
            txDataFinal.SetFocus()
            Exit Sub
        End If
        If CDate6(txDataFinal.FormattedText) < CDate6(Oper.DataInicio) Then
            MsgBox6("Data Final não pode ser menor que a data Inicial da competência selecionada", MsgBoxStyle.Information, "AVISO")
            txDataFinal.SetFocus()
            Exit Sub
        End If
        If CDate6(txDataInicial.FormattedText) > CDate6(Oper.DataTermino) Then
            MsgBox6("Data Inicial não pode ser maior que a data Final da competência selecionada", MsgBoxStyle.Information, "AVISO")
            txDataInicial.SetFocus()
            Exit Sub
        End If

        ' For this custom ID a start date before the competence is allowed if it lies inside the
        ' previous competence. iPerFim is taken from the current period before Oper is rebuilt for
        ' the previous month, and iPerIni from the rebuilt one. A non-empty sCompetencia marks
        ' this cross-competence mode for the later phases.
        If CR77LibLogin.HSIS.CustomID = "CST0187" Then
            If CDate6(txDataInicial.FormattedText) < CDate6(Oper.DataInicio) Then
                'esta exportando período de outra competenciA
                MsgBox6("Data Inicial menor que a data Inicial da competência selecionada", MsgBoxStyle.Information, "AVISO")
                sCompetencia = CRBiblioteca.GetTextBoxValue(txCompetencia)

                iPerFim = Oper.GetIndice(txDataFinal.FormattedText)
                'competencia anterior
                SCompFol = CRBiblioteca.GetTextBoxValue(txCompetencia)
                ' Builds the first day of the competence and goes back one month, so "202403"
                ' becomes "01/03/2024", then "202402", and "202401" becomes "202312".
                SCompFol = Format6(VB6VariantMethods.DateAdd6("m", -1, CDate6("01/" & Strings.Right(SCompFol, 2) & "/" & Strings.Left(SCompFol, 4))), "YYYYMM", 0, 0)
                Oper.Monta(SCompFol, L_LIB.oRegParam.DiaFechamPonto)

                If CDate6(txDataInicial.FormattedText) < CDate6(Oper.DataInicio) Then
                    'deve buscar o inicio da compet anterior
                    MsgBox6("Data Inicial não pode ser menor que o inicio da competência anterior a selecionada", MsgBoxStyle.Information, "AVISO")
                    txDataInicial.SetFocus()
                    Exit Sub
                End If

                iPerIni = Oper.GetIndice(txDataInicial.FormattedText)
            End If
        Else
            If CDate6(txDataInicial.FormattedText) < CDate6(Oper.DataInicio) Then
                MsgBox6("Data Inicial não pode ser menor que a data Inicial da competência selecionada", MsgBoxStyle.Information, "AVISO")
                txDataInicial.SetFocus()
                Exit Sub
            End If
        End If

        ' The movement writer and the lot writer each get the session connection and database type
        ' before any save.
        With oMov
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BD)
        End With

        With oMovLo
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        With CR77Lib.oProgresso
            .CR_iPermiteInterromper = True
            .CR_iTituloJanela = "Exportação dos Movimentos"
            .CR_iTituloProcesso = "Exportanto..."

            sEmp = ""
            For b = 0 To lstEmpresa.Items.Count - 1
                If lstEmpresa.Selected(b) Then
                    ' Text values are wrapped as "$[value]" and numbers are prefixed with "%". The
                    ' company code is the text before the first "-" of the item, so "0001 - X"
                    ' gives "$[0001]".
                    sEmp = sEmp & "$[" & Trim(Strings.Left(lstEmpresa.List(b), InStr(lstEmpresa.List(b), "-") - 1)) & "],"
                End If
            Next
            ' Drops the trailing comma. At least one company is selected here, so the string is
            ' never empty.
            sEmp = Strings.Left(sEmp, Len(sEmp) - 1)

            sFil = ""
            ' The branch filter is built only for a partial selection. Selecting none or all
            ' leaves sFil empty, so no branch filter is passed on.
            If lstFilial.SelCount > 0 And lstFilial.SelCount <> lstFilial.Items.Count Then
                For b = 0 To lstFilial.Items.Count - 1

                    If lstFilial.Selected(b) Then
                        ' Reads the layout built by sListaFilial: company code, then the
                        ' zero-padded branch number, each before a " - ". So "0001 - 0012 - X"
                        ' gives "$[0001],%12".
                        sFil = sFil & "$[" & Trim(Split(lstFilial.List(b), " - ")(0)) & "]," & "%" & Val(Split(lstFilial.List(b), " - ")(1)) & ","
                    End If
                Next
                sFil = Strings.Left(sFil, Len(sFil) - 1)
            End If

            sLot = ""
            ' And binds tighter than Or, so this reads (UsrNivel > 0 And CR_TipoRestricao = 3) Or
            ' P_EmpLotac <> "000".
            If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao = 3 Or CR77Lib.P_EmpLotac <> "000" Then
                If lstLotac.SelCount > 0 And lstLotac.SelCount <> lstLotac.Items.Count Then
                    For b = 0 To lstLotac.Items.Count - 1

                        If lstLotac.Selected(b) Then
                            ' Reads the layout sListaLotacao uses when P_EmpLotac is not "000":
                            ' the company code, then the lotação code padded to 17, each before a
                            ' " - ". Together they give a "$[company],$[code]" pair.
                            sLot = sLot & "$[" & Trim(Split(lstLotac.List(b), " - ")(0)) & "]," & "$[" & Trim(Split(lstLotac.List(b), " - ")(1)) & "],"
                        End If
                    Next
                    sLot = Strings.Left(sLot, Len(sLot) - 1)
                End If
            Else

                If lstLotac.SelCount > 0 And lstLotac.SelCount <> lstLotac.Items.Count Then
                    For b = 0 To lstLotac.Items.Count - 1

                        If lstLotac.Selected(b) Then
                            ' In this layout the lotação code is the first 17 characters of the
                            ' item, as sListaLotacao pads it when P_EmpLotac is "000".
                            sLot = sLot & "$[" & Trim(Strings.Left(lstLotac.List(b), 17)) & "],"
                        End If
                    Next
                    sLot = Strings.Left(sLot, Len(sLot) - 1)
                End If
            End If


            sRubr = ""
            ' Unlike branches and lotações, rubrics always yield a list. A partial selection gives
            ' the selected codes, and no selection or a full one gives every listed code. "0012 -
            ' X" becomes "%12".
            If LstRubrica.SelCount > 0 And LstRubrica.SelCount <> LstRubrica.Items.Count Then
                For b = 0 To LstRubrica.Items.Count - 1

                    If LstRubrica.Selected(b) Then
                        sRubr = sRubr & "%" & Val(Strings.Left(LstRubrica.List(b), 4)) & ","
                    End If
                Next
                sRubr = Strings.Left(sRubr, Len(sRubr) - 1)
            Else
                For b = 0 To LstRubrica.Items.Count - 1
                    sRubr = sRubr & "%" & Val(Strings.Left(LstRubrica.List(b), 4)) & ","
                Next
                sRubr = Strings.Left(sRubr, Len(sRubr) - 1)
            End If

            ' Only selected person types are sent. The first two characters of "code - name" are
            ' taken, and with none selected sTpPess stays empty.
            sTpPess = ""
            For b = 0 To lstTpPess.Items.Count - 1
                If lstTpPess.Selected(b) Then
                    sTpPess = sTpPess & "$[" & Trim(Strings.Left(lstTpPess.List(b), 2)) & "],"
                End If
            Next
            If sTpPess <> "" Then
                sTpPess = Strings.Left(sTpPess, Len(sTpPess) - 1)
            End If

            iTotValor = 0
            iCodPess = 0
            i = 0
            k = 0
            ReDim vAuxMovim(0)

            VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

            'encontra os colaboradores já lançados na tabela de movimentos
            If sCompetencia = "" Then
                oMovs = oCadMov.CarregaColabs(CRBiblioteca.GetTextBoxValue(txCompetencia), txCracha.Text, sRubr, sTpPess, sEmp, sFil, sLot, bIncluiDem, 0, 0, 0, 0)
            Else
                oMovs = oCadMov.CarregaColabs(0, txCracha.Text, sRubr, sTpPess, sEmp, sFil, sLot, bIncluiDem, CInt(SCompFol), CInt(sCompetencia), iPerIni, iPerFim)
            End If

            If oMovs.Count > 0 Then
                For Each oMovimApurAux In oMovs
                    ' Progress is i times 100/Count, rounded by CShort and capped at 100. With 3
                    ' items the bar reads 33, 67, 100.
                    Percent = 100 / oMovs.Count
                    i = i + 1
                    ' SomaMovimentosNovo runs only when the person code differs from the previous
                    ' item, so consecutive items of one person cause a single call.
                    If iCodPess <> oMovimApurAux.CodPessoa Then
                        If sCompetencia = "" Then
                            oCadMov.SomaMovimentosNovo(CRBiblioteca.GetTextBoxValue(txCompetencia), oMovimApurAux.CodPessoa, "", "")
                        Else
                            oCadMov.SomaMovimentosNovo(CRBiblioteca.GetTextBoxValue(txCompetencia), oMovimApurAux.CodPessoa, txDataInicial.FormattedText, txDataFinal.FormattedText)
                        End If
                        iCodPess = oMovimApurAux.CodPessoa
                    End If

                    b = CShort(i * Percent)
                    If b > 100 Then
                        b = 100
                    End If
                    ' CR_SetProgresso returns True when the user asks to stop. The jump to L0005
                    ' skips the lot writes and the audit line.
                    If CR77Lib.oProgresso.CR_SetProgresso("Preparando Movimentos Fase 1/3", b) Then
                        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        MsgBox6("Processo interrompido!", MsgBoxStyle.Critical, "Geração")
                        GoTo L0005
                    End If
                Next
            End If

            iTotValor = 0
            iCodPess = 0
            i = 0
            k = 0
            'buscar colaboradores que não tinha lançamento na prefolha no periodo
            oMovs = oCadMov.CarregaNew(CRBiblioteca.GetTextBoxValue(txCompetencia), txCracha.Text, sRubr, sTpPess, sEmp, sFil, sLot, bIncluiDem)

            If oMovs.Count > 0 Then

                For Each oMovimApurAux In oMovs
                    Percent = 100 / oMovs.Count
                    i = i + 1
                    If iCodPess <> oMovimApurAux.CodPessoa Then
                        If sCompetencia = "" Then
                            sDtInicio = CStr(Oper.GetIndice(txDataInicial.FormattedText))
                            sDtFim = CStr(Oper.GetIndice(txDataFinal.FormattedText))

                        Else
                            sDtInicio = txDataInicial.FormattedText
                            sDtFim = txDataFinal.FormattedText
                        End If
                        oCadMov.SomaMovimentosNovo(CRBiblioteca.GetTextBoxValue(txCompetencia), oMovimApurAux.CodPessoa, sDtInicio, sDtFim)
                        iCodPess = oMovimApurAux.CodPessoa
                        'guarda codigos de pessoa para excluir em seguida quem não teve movimento lançado
                        k = k + 1
                        ReDim Preserve vAuxMovim(k)
                        vAuxMovim(k) = iCodPess

                    End If
                    b = CShort(i * Percent)
                    If b > 100 Then
                        b = 100
                    End If
                    If CR77Lib.oProgresso.CR_SetProgresso("Preparando Movimentos Fase 2/3", b) Then
                        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        MsgBox6("Processo interrompido!", MsgBoxStyle.Critical, "Geração")
                        GoTo L0005
                    End If
                Next
            Else
                MsgBox6("Nenhum movimento para exportar!", MsgBoxStyle.Critical, "Crítica")
                VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If

            'efetuar movimentação de [totaliza Movimento,-]
            oMovs = oCadMov.CarregaNew(CRBiblioteca.GetTextBoxValue(txCompetencia), txCracha.Text, sRubr, sTpPess, sEmp, sFil, sLot, bIncluiDem)
            If oMovs.Count > 0 Then

                Percent = 100 / oMovs.Count 'para progresso
                k = 0
                i = 0
                ' An empty sEmpLote means no lot is open yet, and the first item fills it with its
                ' person's company.
                sEmpLote = ""

                For Each oMovimApurAux In oMovs
                    i = i + 1
                    'se mudou de empresa lança o total do movimento no lote (oMovLo)
                    With oMov

                        'SE NÃO teve mudança de Rubrica ou de funcionário então acumula-->se não recebe o total e acumula...
                        If sEmpLote = "" Then
                            sEmpLote = CR77Lib.oModObj.CR_fGetEmpresaPessoa(oMovimApurAux.CodPessoa)
                        End If

                        ' A new company closes the previous lot: it is saved with k movements and
                        ' total iTotValor before the current item is handled. Lots are therefore
                        ' written once per run of consecutive items of the same company.
                        If sEmpLote <> CR77Lib.oModObj.CR_fGetEmpresaPessoa(oMovimApurAux.CodPessoa) Then
                            With oMovLo
                                .CodEmpresa = sEmpLote
                                .TipoFolha = F_MOV.CodFolhaAprop
                                .TipoFolhaSecund = F_MOV.CodFolha
                                .DataCompetencia = F_MOV.Compet
                                .DtInicVigencia = F_MOV.DtIniVig
                                .DtFimVigencia = F_MOV.DtFimVig
                                .CodLote = txIdProc.Text
                                .DenomLote = txDenomLote.Text
                                .QtdeLancamento = k
                                .TotalLote = Format6(iTotValor, "Fixed", 0, 0)
                                .MontaSet()
                                ' MontaSet looks the lot up, and Retorno 1 means it was not found.
                                ' When it exists the end date is assigned again after MontaSet,
                                ' which may have loaded the stored lot's values.
                                If .Retorno = 1 Then 'se não existe
                                    j = 1 'anulada=sim
                                Else
                                    j = 0 'anulada=não    para manter desanulada se já finalizada 
                                    .DtFimVigencia = F_MOV.DtFimVig
                                End If
                                .Salva(j)

                                ' Retorno 45 and 15 show a message. Any other value above 1 stops
                                ' silently. All three jump to L0005, so the remaining items, the
                                ' closing lot and the audit line are skipped.
                                If .Retorno = 45 Then 'erro na inclusao-->já existe
                                    CR77Lib.oErr.CR_Msg(45, 16, "Gravação de Lote")
                                    GoTo L0005
                                ElseIf .Retorno = 15 Then
                                    CR77Lib.oErr.CR_Msg(15, 16, "Gravação de Lote")
                                    GoTo L0005
                                ElseIf .Retorno > 1 Then
                                    GoTo L0005
                                End If
                            End With
                            ' The current item counts as the first of the new lot, and the total
                            ' restarts at 0 before its value is added below.
                            k = 1
                            iTotValor = 0
                            sEmpLote = CR77Lib.oModObj.CR_fGetEmpresaPessoa(oMovimApurAux.CodPessoa)
                        Else
                            k = k + 1
                        End If
                        .CodEmpresa = sEmpLote
                        .CodPessoa = oMovimApurAux.CodPessoa
                        .TipoFolha = F_MOV.CodFolhaAprop '<<<tb_folha<<<--
                        .TipoFolhaSecund = F_MOV.CodFolha '<<<tb_folha<<<--
                        .DataCompetencia = F_MOV.Compet
                        .DtInicVigencial = F_MOV.DtIniVig
                        .DtFimVigencia = F_MOV.DtFimVig
                        .NroSequencial = 0 'zerando pois vai acumular automaticamente
                        .CodLotacao = oMovimApurAux.CodLotacao & ""
                        .CodCentroCusto = ""
                        .NroMatrExterno = CR77Lib.oModObj.CR_fGetMatrExterna(oMovimApurAux.CodPessoa)
                        .NroFilial = CR77Lib.oModObj.CR_fGetFilialPessoa(oMovimApurAux.CodPessoa)
                        .CodRubrica = oMovimApurAux.CodRubrica
                        ' The value is formatted with two fixed decimals and added to the lot
                        ' total before the record is saved.
                        .Valor = Format6(oMovimApurAux.Valor, "Fixed", 0, 0)
                        iTotValor = iTotValor + .Valor
                        .NroRegistro = 0
                        .IdentProces = txIdProc.Text 'se tiver mais de um lote na folha..então tem que separar!
                        ' The replace option turns SomaMovim off, and it is on otherwise. The
                        ' audit line records the same choice as "Substitui Lançamento".
                        If chkSubstituiLancamento.Value = 1 Then
                            .SomaMovim = False
                        Else
                            .SomaMovim = True
                        End If

                        ' When the rubric is the one set in FaltasDetalhadasMov, one record is
                        ' saved per matching occurrence row of that person and competence, each
                        ' with its own date and reference. Any other rubric gives one record dated
                        ' today.
                        If L_LIB.oRegParam.FaltasDetalhadasMov = .CodRubrica Then 'Rubrica de ocorrências-Faltas....vai buscar em ponto!
                            Sql = "SELECT * FROM CPA_OCORRENCIA_PONTO O, CPA_IMAGEM_PONTO I "
                            Sql = Sql & " Where o.CodPessoa = i.CodPessoa"
                            Sql = Sql & " and o.Competencia = i.Competencia"
                            Sql = Sql & " and o.Indice = i.indice"
                            Sql = Sql & " and o.CodPessoa = " & .CodPessoa
                            Sql = Sql & " AND o.Competencia = " & CRBiblioteca.GetTextBoxValue(txCompetencia)
                            Sql = Sql & " AND o.CodOcorrencia = 6" 'RUBRICA DA FALTA--ENCONTRA COMO CODOCORRENCIA-
                            oDsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
                            If Not oDsetaux.EOF Then
                                ' k was already raised for this item, so one is taken back and
                                ' each row adds one. An item with 3 rows adds 3 in all. With no
                                ' rows nothing is saved, but the item still counts once in k and
                                ' its value was already added to the total.
                                If k > 0 Then
                                    k = k - 1 'já contabilizou que ia pré-contabilizar 2 rubricas por pessoa
                                End If
                                'ler e desmembrar ocorrencias;-->um lançamento
                                Do While Not oDsetaux.EOF
                                    k = k + 1
                                    .DtLancamento = Format6(oDsetaux.Fields("DataMarcada").Value, "dd/mm/yyyy", 0, 0)
                                    ' ValorOcorrencia is in minutes. ConvInt2QH turns 90 into 1,30
                                    ' (hours, then minutes as two digits), and
                                    ' CR_fConvMinParaCents converts that result.
                                    oMovimApurAux.Referencia = CR77Lib.oLib.CR_fConvMinParaCents(ConvInt2QH(CShort(oDsetaux.Fields("ValorOcorrencia").Value)))
                                    .Referencia = Format6(oMovimApurAux.Referencia, "#,##0.0000", 0, 0)
                                    ' With the preserve option a record is saved only when
                                    ' JaExisteMovimento finds no movement for the person,
                                    ' secondary sheet, competence and rubric.
                                    If chkPreserva.Value = 1 Then
                                        If Not oCadMov.JaExisteMovimento(oMov.CodPessoa, oMov.TipoFolhaSecund, VB6SpecialMethods.ByVal6(oMov.DataCompetencia), VB6SpecialMethods.ByVal6(oMov.CodRubrica)) Then
                                            .Salva()
                                            ' A failed save jumps to L0004, so the lot of the
                                            ' current company is still written with the count and
                                            ' total reached so far.
                                            If .Retorno <> 0 Then
                                                GoTo L0004
                                            End If
                                        End If
                                    Else
                                        .Salva()
                                        If .Retorno <> 0 Then
                                            GoTo L0004
                                        End If
                                    End If
                                    oDsetaux.MoveNext()
                                Loop
                            End If
                            ' The recordset is closed whether or not it had rows.
                            oDsetaux.Close()
                        Else
                            .DtLancamento = Format6(Now, "dd/mm/yyyy", 0, 0)
                            ' For ordinary rubrics the stored reference goes straight through
                            ' CR_fConvMinParaCents, with no ConvInt2QH step.
                            oMovimApurAux.Referencia = CR77Lib.oLib.CR_fConvMinParaCents(oMovimApurAux.Referencia)
                            .Referencia = Format6(oMovimApurAux.Referencia, "#,##0.0000", 0, 0)
                            If chkPreserva.Value = 1 Then
                                If Not oCadMov.JaExisteMovimento(oMov.CodPessoa, oMov.TipoFolhaSecund, VB6SpecialMethods.ByVal6(oMov.DataCompetencia), VB6SpecialMethods.ByVal6(oMov.CodRubrica)) Then
                                    .Salva()
                                    If .Retorno <> 0 Then
                                        GoTo L0004
                                    End If
                                End If
                            Else
                                .Salva()
                                If .Retorno <> 0 Then
                                    GoTo L0004
                                End If
                            End If
                        End If

                    End With
                    b = CShort(i * Percent)
                    If b > 100 Then
                        b = 100
                    End If
                    If CR77Lib.oProgresso.CR_SetProgresso("Exportando Movimentos Fase 3/3", b) Then
                        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        MsgBox6("Processo interrompido!", MsgBoxStyle.Critical, "Geração")
                        ' A stop in phase 3 goes to L0004 rather than L0005, so the partial lot,
                        ' the phase 2 re-sum and the audit line still run.
                        GoTo L0004
                    End If
                Next
' Writes the lot of the last company, reached when the loop ends and by the jumps above. With no
' items in phase 3 this whole block is skipped.
L0004:
                'fim do for do carregamovim---->grava último lote... MOVLotacao
                With oMovLo
                    .CodEmpresa = sEmpLote
                    .TipoFolha = F_MOV.CodFolhaAprop
                    .TipoFolhaSecund = F_MOV.CodFolha
                    .DataCompetencia = F_MOV.Compet
                    .DtInicVigencia = F_MOV.DtIniVig
                    .DtFimVigencia = F_MOV.DtFimVig
                    .CodLote = txIdProc.Text
                    .DenomLote = txDenomLote.Text
                    .TotalLote = Format6(iTotValor, "Fixed", 0, 0)
                    .MontaSet()
                    If .Retorno = 1 Then
                        j = 1
                    Else
                        j = 0
                        .DtFimVigencia = F_MOV.DtFimVig
                    End If
                    .QtdeLancamento = k
                    .Salva(j)
                    If .Retorno = 45 Then 'erro na inclusao-->já existe
                        CR77Lib.oErr.CR_Msg(45, 16, "Gravação de Lote")
                        GoTo L0005
                    ElseIf .Retorno = 15 Then
                        CR77Lib.oErr.CR_Msg(15, 16, "Gravação de Lote")
                        GoTo L0005
                    ElseIf .Retorno > 1 Then
                        GoTo L0005
                    End If
                End With
            End If

            'Deleta registros da prefolha de quem não teve movimento preparado
            If UBound(vAuxMovim) > 0 Then
                ' Each person recorded in phase 2 is summed again with empty dates. UBound is
                ' above 0 only when phase 2 recorded someone.
                For b = 1 To UBound(vAuxMovim)
                    oCadMov.SomaMovimentosNovo(CRBiblioteca.GetTextBoxValue(txCompetencia), vAuxMovim(b), "", "")
                Next
            End If

            ' Strips the markers for the audit text, so "$[0001],$[0002]" becomes "0001,0002" and
            ' "%12,%30" becomes "12,30".
            sEmp = Replace(sEmp, "$[", "")
            sEmp = Replace(sEmp, "]", "")
            sRubr = Replace(sRubr, "%", "")

            sLotac = "Empresa: " & sEmp
            sLotac = sLotac & " / Compet: " & TxCompFolha.FormattedText
            sLotac = sLotac & " / Folha: " & Me.lblFolha.Caption
            sLotac = sLotac & " / Lote: " & txIdProc.Text & "-" & txDenomLote.Text
            ' Val of an empty or non-numeric badge is 0, which is reported as all badges.
            If Val(txCracha.Text) = 0 Then
                sLotac = sLotac & " / Crachá: Todos"
            Else
                sLotac = sLotac & " / Crachá:" & txCracha.Text
            End If
            sLotac = sLotac & " / Tipo de Pessoa: " & sTpPess
            If chkSubstituiLancamento.Value = 1 Then
                sLotac = sLotac & " / Substitui Lançamento: Sim"
            Else
                sLotac = sLotac & " / Substitui Lançamento: Não"
            End If
            If chkPreserva.Value = 1 Then
                sLotac = sLotac & " / Preserva Movimentos: Sim"
            Else
                sLotac = sLotac & " / Preserva Movimentos: Não"
            End If
            If sRubr = "" Then
                sLotac = sLotac & " / Rubricas: Todas"
            Else
                sLotac = sLotac & " / Rubricas: (" & sRubr & ")"
            End If

            ' One audit entry holds the whole run: companies, payroll competence, sheet, lot,
            ' badge, person types, options and rubrics.
            CR77Lib.oAudit.CR_Registra("Exportação para Folha: " & sLotac)

' Common exit: restores the cursor, releases the writers, ends the progress window and shows the
' completion message.
L0005:
            VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
            oMovs = Nothing
            oMovLo = Nothing
            oMovimApurAux = Nothing
            oMov = Nothing
            CR77Lib.oProgresso.CR_Termina()
            MsgBox6("Processo Concluído", MsgBoxStyle.Information, "AVISO")

        End With

    End Sub
    ''' <summary>
    ''' Needs a competence first. It opens the picklist on sheets of company P_EmpTpFolha that are
    ''' not disabled, with quotes doubled in the code. The chosen code, name and type come back
    ''' through PL1_Change.
    ''' </summary>
    Private Sub cmdFolhas_Click() Handles cmdFolhas.Click
        Dim cSqlTipoFolha As String = ""

        If CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            CR77Lib.oErr.CR_ExibeErros(130, "", 16, "Crítica", 1)
            Exit Sub
        End If
        cSqlTipoFolha = "TIPOFOLHA WHERE tflCodEmpresa='" & Replace(CR77Lib.P_EmpTpFolha, "'", "''") & "' AND (tflHabilitado=0 OR tflHabilitado Is Null)"

        With PL1
            .Indice = 1
            .Tipo = CRPLst80.crEnumTipoPickList.cr0Nenhum
            .Titulo = "Folhas de Pagto"
            .Campo1 = "tflCodFolha"
            .Campo2 = "tflDenominFolha"
            .Campo3 = "tflTipoFolha"
            .Sql = cSqlTipoFolha
            .Ativa()
        End With

    End Sub
    ''' <summary>
    ''' Clears the visible collaborator list, the shared code list in L_Main.P_sListaCodPessoa and
    ''' the CRMATR2 control together, so the three stay in step.
    ''' </summary>
    Private Sub cmdLimpaColab_Click() Handles cmdLimpaColab.Click
        txColabs.Text = ""
        L_Main.P_sListaCodPessoa = ""
        CRMATR2.CR_Reset()
    End Sub
    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim i As Short
        lstLotac.Visible = False

        For i = 0 To lstLotac.Items.Count - 1
            lstLotac.SetSelected(i, True)
        Next

        lstLotac.Visible = True
    End Sub
    ''' <summary>
    ''' The company list is a checked list, so these buttons set check marks rather than selections.
    ''' sListaFilial and sListaLotacao read those marks.
    ''' </summary>
    Private Sub Command1_Click() Handles Command1.Click
        Dim i As Short
        lstEmpresa.Visible = False

        For i = 0 To lstEmpresa.Items.Count - 1
            lstEmpresa.SetItemChecked(i, True)
        Next

        lstEmpresa.Visible = True
    End Sub
    Private Sub Command2_Click() Handles Command2.Click
        Dim i As Short
        lstEmpresa.Visible = False

        For i = 0 To lstEmpresa.Items.Count - 1
            lstEmpresa.SetItemChecked(i, False)
        Next

        lstEmpresa.Visible = True
    End Sub
    Private Sub Command3_Click() Handles Command3.Click
        Dim i As Short
        lstFilial.Visible = False

        For i = 0 To lstFilial.Items.Count - 1
            lstFilial.SetSelected(i, True)
        Next

        lstFilial.Visible = True
    End Sub
    Private Sub Command4_Click() Handles Command4.Click
        Dim i As Short
        lstFilial.Visible = False

        For i = 0 To lstFilial.Items.Count - 1
            lstFilial.SetSelected(i, False)
        Next

        lstFilial.Visible = True
    End Sub
    Private Sub Command5_Click() Handles Command5.Click
        Dim i As Short
        lstTpPess.Visible = False

        For i = 0 To lstTpPess.Items.Count - 1
            lstTpPess.SetSelected(i, False)
        Next
        lstTpPess.Visible = True
    End Sub
    Private Sub Command6_Click() Handles Command6.Click
        Dim i As Short
        lstTpPess.Visible = False
        For i = 0 To lstTpPess.Items.Count - 1
            lstTpPess.SetSelected(i, True)
        Next
        lstTpPess.Visible = True

    End Sub
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    ''' <summary>
    ''' A selection fills the badge with the person's badge, sets fPessoa and runs the search. A
    ''' cleared control empties the badge.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        If Status Then
            oPessoa = oCadPes.BuscaPessoa(CRMATR1.CR_oCodPessoa)
            If Not oPessoa Is Nothing Then
                txCracha.Text = oPessoa.Cracha
                fPessoa = True
                cmdBusca_Click()
            End If
        Else
            txCracha.Text = ""
            fPessoa = False
        End If
    End Sub
    Private Sub CRMATR2_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR2.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    ''' <summary>
    ''' Each person picked adds to two parallel lists. P_sListaCodPessoa grows as "%123,%456" and
    ''' the text box shows the matriculas as "A, B". Picking the same person twice adds them twice.
    ''' </summary>
    Private Sub CRMATR2_Resposta(ByVal Status As Boolean) Handles CRMATR2.Resposta
        Dim iCodPess As Integer

        If Status Then
            oPessoa = oCadPes.BuscaPessoa(CRMATR2.CR_oCodPessoa)

            If Not oPessoa Is Nothing Then
                iCodPess = CRMATR2.CR_oCodPessoa
                If L_Main.P_sListaCodPessoa = "" Then
                    L_Main.P_sListaCodPessoa = L_Main.P_sListaCodPessoa & "%" & CStr(iCodPess)
                    txColabs.AppendText(CStr(CRMATR2.CR_oMatricula))
                Else
                    L_Main.P_sListaCodPessoa = L_Main.P_sListaCodPessoa & ",%" & CStr(iCodPess)
                    txColabs.AppendText(", " & CStr(CRMATR2.CR_oMatricula))
                End If

            End If
        Else
            iCodPess = -1
        End If
    End Sub

    ''' <summary>
    ''' Only the "SAI" button acts, by closing the form. Any error shows a message and restores the
    ''' arrow cursor.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo L_Erro_Trata
        If Button.Key = "SAI" Then
            Unload6(Me)
            Exit Sub
        End If
L_Erro_Resume:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L_Erro_Trata:
        CR77Lib.CR_s77ExibeMsg(Err, "Operação")
        Resume L_Erro_Resume
    End Sub
    Private Sub CRTPES1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short)
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
    End Sub


    ''' <summary>
    ''' Setup runs in a fixed order. Connections come first, then both matricula controls are
    ''' started, and if either fails the form is unloaded. Next come the rubric list and the company
    ''' list, which is disabled when fVerificaParametros returns True. The branch and lotação lists
    ''' are built from the companies loaded just before, then the person types.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon
        Me.Top = 0 'posição do form
        Me.Left = 120
        sUsrPrivInd = L_LIB.A_Priv.EXPFOLHA
        fLoading = True

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        CRTBAR1.CR_PermiteSelecao = False
        CRTBAR1.CR_SetBarra("0222200")

        SSTab.Tab = 0

        With oCadMov
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        With oCadPes
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        With oCadOcor
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
        With PL1
            CR77LibLogin.SetaConexao(.DBConexao)
            .DBClasse = CR77LibLogin.HSIS.BDClasse
        End With

        ' These MATRIC settings are read when CR_fStartMATRIC starts CRMATR1 and CRMATR2 below, so
        ' both controls share them.
        With CRLibMatric.MATRIC
            .Cadastro = 0
            .Pessoa = 1
            .Situacao = 0
            .PermiteSelecao = True
        End With
        'chamada a rotina iniciando component--
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            Unload6(Me)
            Exit Sub
        End If
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR2) Then
            Unload6(Me)
            Exit Sub
        End If

        With oCadOcor
            For Each oOcor In .OcorrenciasRubricas()
                ' Rubrics are shown as a four-digit code, " - " and the description. cmdExporta
                ' and PL1_Change read the code back from the first four characters.
                LstRubrica.AddItem(Format6(oOcor.CodRubrica, "0000", 0, 0) & " - " & oOcor.Descricao, -1)
            Next
        End With

        CRObsoletas.CR_sCarregaEmpresasLstBox(lstEmpresa, CR77LibLogin.HSIS.UsrNome, CR77LibLogin.HSIS.UsrNivel, CR77LibLogin.HSIS.CodEmpresa)
        If L_LIB.fVerificaParametros() Then
            lstEmpresa.Enabled = False
        End If

        ' With no company checked and CR_TipoRestricao below 2, sListaFilial shows message 816 and
        ' switches to the company tab.
        sListaFilial()
        'carrega empresas / lotações / tipos de pessoa, para seleção
        '-----------lista empresa selecionada-----------
        sListaLotacao(0)

        sListaTpPess()

        Dim iTabDetalheID As Integer = 0

        L_LIB.sGeraTabDetalhe(iTabDetalheID)
        CR77Lib.oErr.CR_HideStaticMsg("")
        ' The badge length limit applies only when the parameter is positive.
        If L_LIB.oRegParam.CrachaNumDigitos > 0 Then
            Me.txCracha.MaxLength = CInt(L_LIB.oRegParam.CrachaNumDigitos)
        End If

        fLoading = False

        SSTabPes.Tab = 0
    End Sub
    ''' <summary>
    ''' Lists person types as "code - denomination" in code order. A failure goes to CR_TrataErros;
    ''' when it returns 5 execution resumes at the statement after the failing one, and otherwise it
    ''' goes to the cleanup.
    ''' </summary>
    Private Sub sListaTpPess()
        On Error GoTo L_Erro_Trata
        Dim iResp As Short
        Dim cSql As String
        cSql = "Select * from TIPO_PESSOA Order by tppCodTipoPessoa ASC"
        lstTpPess.Items.Clear()

        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(cSql, , 0)

        Do While Not dsetaux.EOF
            Me.lstTpPess.Items.Add(dsetaux.Fields("tppCodTipoPessoa").Value & " - " & dsetaux.Fields("tppDenominacao").Value)
            dsetaux.MoveNext()

        Loop

L_Erro_Resume:
        ' The recordset may be Nothing when Execute failed, so it is checked before Close.
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If

        dsetaux = Nothing

        Exit Sub

L_Erro_Trata:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Tipos de Pessoas")
        If iResp = 5 Then
            Resume Next
        End If
        Resume L_Erro_Resume

    End Sub
    ''' <summary>
    ''' Builds the lotação list. When P_EmpLotac is not "000" the companies are the checked ones and
    ''' each item starts with the company code; otherwise only P_EmpLotac is used and items start
    ''' with the code. A pHab of 0 keeps only lotações that are enabled or have a null flag.
    ''' </summary>
    Private Sub sListaLotacao(ByRef pHab As Short)
        On Error GoTo L_Erro_Trata
        Dim iResp As Short
        Dim s As Short
        If CR77Lib.P_EmpLotac <> "000" Then
            'pega empresas do list de empresa
            EmpSel = ""
            For s = 0 To lstEmpresa.Items.Count - 1
                If lstEmpresa.GetItemChecked(s) = True Then
                    ' The item is selected so lstEmpresa.Text returns it. The code is the text
                    ' before the first "-", so "0001 - X" gives "'0001'".
                    lstEmpresa.SelectedIndex = s
                    EmpSel = EmpSel & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
                End If
            Next
            If EmpSel = "" Then
                iResp = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")
                SSTab.Tab = 0
                Exit Sub
            End If
            EmpSel = Strings.Left(EmpSel, Len(EmpSel) - 1)
        Else
            EmpSel = "'" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
        End If

        lstLotac.Items.Clear()
        Sql = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao FROM LOTACAO"
        Sql = Sql & " WHERE lotCodEmpresa IN (" & EmpSel & ")"
        If pHab = 0 Then
            Sql = Sql & " And (lotHabilitado = 0 or lotHabilitado is Null)"
        End If
        Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"

        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)

        Do While Not dsetaux.EOF
            If CR77Lib.P_EmpLotac <> "000" Then
                Me.lstLotac.Items.Add(dsetaux.Fields("lotCodEmpresa").Value & " - " & Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
            Else
                Me.lstLotac.Items.Add(Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
            End If

            dsetaux.MoveNext()

        Loop

L_Erro_Resume:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If

        dsetaux = Nothing
        Exit Sub
L_Erro_Trata:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações")
        If iResp = 5 Then
            Resume Next
        End If
        Resume L_Erro_Resume
    End Sub
    ''' <summary>
    ''' Builds the branch list as "company - four-digit branch - name". A branch 12 of company 0001
    ''' gives "0001 - 0012 - X", the layout cmdExporta splits. With CR_TipoRestricao of 2 or more
    ''' every company counts, checked or not. For a restricted user with a restriction above 1, only
    ''' branches linked to the user's profiles are returned.
    ''' </summary>
    Private Sub sListaFilial()
        Dim s As Short

        On Error GoTo L_Erro_Trata
        Dim iResp As Short
        'pega empresas do list de empresa
        EmpSel = ""
        For s = 0 To lstEmpresa.Items.Count - 1
            If lstEmpresa.GetItemChecked(s) = True Or CR77Lib.oModObj.CR_TipoRestricao >= 2 Then
                lstEmpresa.SelectedIndex = s
                EmpSel = EmpSel & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
            End If
        Next

        If EmpSel = "" Then
            'Selecione Empresa para listar Filial
            iResp = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")
            SSTab.Tab = 0
            Exit Sub
        End If
        EmpSel = Strings.Left(EmpSel, Len(EmpSel) - 1)


        lstFilial.Items.Clear()

        Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then
            Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            Sql = Sql & " AND F.filNroFilial = PF.NroFilial"
            Sql = Sql & " AND F.filCodEmpresa  in (" & EmpSel & ")"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "

            Sql = Sql & " AND PF.CodPerfil IN "
            Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            Sql = Sql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
        Else
            Sql = Sql & " FROM FILIAL F"
            Sql = Sql & " WHERE F.filCodEmpresa  in (" & EmpSel & ")"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"


        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)

        Do While Not dsetaux.EOF
            Me.lstFilial.Items.Add(dsetaux.Fields("FilCodEmpresa").Value & " - " & Strings.Right("0000" & dsetaux.Fields("FilNroFilial").Value, 4) & " - " & dsetaux.Fields("filNomeFilial").Value)
            dsetaux.MoveNext()
        Loop

L_Erro_Resume:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If

        dsetaux = Nothing
        Exit Sub
L_Erro_Trata:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If iResp = 5 Then
            Resume Next
        End If
        Resume L_Erro_Resume
    End Sub

    ''' <summary>
    ''' Loads the calculation parameters of the sheet for the competence in TxCompFolha. Only
    ''' Retorno 0 fills F_MOV and returns True. Reserva holds the closed flag in its first character
    ''' and the appropriation sheet code after it, so "0FP" gives flag 0 and code "FP". An error
    ''' returns False, possibly with F_MOV partly filled.
    ''' </summary>
    Private Function fCarregaParamCalc(ByVal pCodFolha As String) As Boolean
        On Error GoTo L_Erro_Trata

        Dim oApParam As New o77ParametroCalculo
        fCarregaParamCalc = False

        With oApParam
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BD)

            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .IntervCompet = 0
            .IdEspecif = 1
            .ValidFolha = 0
            .CaracFolha = 0
            .CodFolha = pCodFolha
            .DataCompetencia = CRBiblioteca.GetTextBoxValue(TxCompFolha)
            'retorna um conjunto de COMPETENCIAS
            .MontaSet()
            If .Retorno = 0 Then
                F_MOV.Compet = CRBiblioteca.GetTextBoxValue(TxCompFolha)
                F_MOV.CodFolha = pCodFolha
                F_MOV.DtIniVig = .DtInicVigencia
                F_MOV.DtFimVig = .DtFimVigencia
                F_MOV.CodFolhaAprop = Mid(.Reserva, 2)
                F_MOV.FolhaEncerrada = CShort(Strings.Left(.Reserva, 1))
                fCarregaParamCalc = True

            End If
        End With

L_Erro_Resume:
        Exit Function
L_Erro_Trata:
        CR77Lib.CR_s77ExibeMsg(Err, "Carrega ParamCalc")
        Resume L_Erro_Resume
    End Function
    ''' <summary>
    ''' Saves the form's position through CR_s77SetLeftPos and releases the two cadastro objects,
    ''' ignoring errors.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        CR77Lib.CR_s77SetLeftPos(Me, 1)
        oCadMov = Nothing
        oCadPes = Nothing
    End Sub
    Private Sub lstEmpresa_Click() Handles lstEmpresa.Click

        iSelEmpresa = 1

    End Sub
    ''' <summary>
    ''' Runs when a sheet is picked. Without its parameters the export and the rubric list are
    ''' disabled. With them, the dates, appropriation code and dismissal flag are shown, and a
    ''' closed sheet also blocks the export. The rubric list is then rebuilt from scratch.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        Dim b As Short
        Dim fAchou As Boolean

        If Status Then

            ' The caption always contains "-" here, so the rubric rebuild below runs on every
            ' successful pick.
            lblFolha.Caption = PL1.Retorno1 & "-" & PL1.Retorno2

            If Not fCarregaParamCalc(PL1.Retorno1) Then
                CR77Lib.oErr.CR_ExibeErros(977, "", 16, "Crítica", 1)
                cmdExporta.Enabled = False
                Me.LstRubrica.Enabled = False
            Else
                lblDtInicio.Caption = Format6(F_MOV.DtIniVig, "dd/mm/yyyy", 0, 0)
                lblDtFinal.Caption = Format6(F_MOV.DtFimVig, "dd/mm/yyyy", 0, 0)
                Label8.Caption = F_MOV.CodFolhaAprop

                bIncluiDem = (PL1.Retorno3 = "2")

                If F_MOV.FolhaEncerrada = 1 Then
                    lblFolhaEnc.Visible = True
                    cmdExporta.Enabled = False
                    LstRubrica.Enabled = False
                    CR77Lib.oErr.CR_ExibeErros(462, "", 16, "Crítica", 1)
                Else
                    lblFolhaEnc.Visible = False
                    cmdExporta.Enabled = True
                    LstRubrica.Enabled = True
                End If
            End If

            If lblFolha.Caption <> "" Then

                LstRubrica.Items.Clear()
                With oCadOcor

                    For Each oOcor In .OcorrenciasRubricas()
                        LstRubrica.Items.Add(Format(oOcor.CodRubrica, "0000") & " - " & oOcor.Descricao)
                    Next
                End With

                CR77Lib.oModObj.CR_CodEmpTabela = CR77Lib.P_EmpRubrica
                ' The rubric set as RubricaContFaltas is added when the occurrence list lacks it,
                ' so it can be exported too.
                If L_LIB.oRegParam.RubricaContFaltas <> 0 Then
                    fAchou = False
                    For b = 0 To LstRubrica.Items.Count - 1
                        If Val(L_LIB.oRegParam.RubricaContFaltas) = Val(Strings.Left(LstRubrica.Items.Item(b), 4)) Then
                            fAchou = True
                        End If
                    Next
                    If Not fAchou Then
                        LstRubrica.Items.Add(Format(L_LIB.oRegParam.RubricaContFaltas, "0000") & " - " & CR77Lib.oModObj.CR_fGetNomeRub(CShort(L_LIB.oRegParam.RubricaContFaltas)))
                    End If
                End If

' Drops rubrics that CR_fGetFolhaRubDef finds with an empty result for this sheet, and rubrics
' that CR_fRubFixa classes as 2. After each removal the scan restarts from the top, because the
' For bound was fixed at the start and the items have shifted.
L_Recomeça:
                For b = 0 To LstRubrica.Items.Count - 1
                    If CR77Lib.oFAD.CR_fGetFolhaRubDef(CShort(Val(Strings.Left(LstRubrica.Items.Item(b), 4))), F_MOV.CodFolha, CR77Lib.I_sArgRet) Then
                        If CR77Lib.I_sArgRet = "" Then
                            LstRubrica.Items.RemoveAt(CInt(b))
                            GoTo L_Recomeça
                        End If
                    End If
                    If CR77Lib.oModObj.CR_fRubFixa(CShort(Val(Strings.Left(LstRubrica.Items.Item(b), 4)))) = 2 Then
                        LstRubrica.Items.RemoveAt(CInt(b))
                        GoTo L_Recomeça
                    End If

                Next
            End If
        End If

    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, OndeOcorreu, Tipo)
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
    End Sub
    ''' <summary>
    ''' Builds Oper from the competence and the closing-day parameter. Both Change and LostFocus
    ''' rely on it before reading DataInicio and DataTermino.
    ''' </summary>
    Private Sub sMontaPeriodo()
        If CRBiblioteca.GetTextBoxValue(txCompetencia) <> "" Then
            Oper.Monta(CRBiblioteca.GetTextBoxValue(txCompetencia), L_LIB.oRegParam.DiaFechamPonto)
        End If
    End Sub
    ''' <summary>
    ''' Leaving the field refills the dates and the payroll competence, and clears the sheet labels.
    ''' The export stays disabled until a sheet is picked again.
    ''' </summary>
    Private Sub txCompetencia_LostFocus() Handles txCompetencia.LostFocus
        If txCompetencia.Text <> "" Then
            sMontaPeriodo()
            txDataInicial.Text = Oper.DataInicio
            txDataFinal.Text = Oper.DataTermino
            TxCompFolha.Text = CR77Lib.oModObj.GetTextBoxValue(txCompetencia)
        Else
            txDataInicial.Text = ""
            txDataFinal.Text = ""
            TxCompFolha.Text = ""
        End If
        lblFolha.Caption = ""
        lblDtInicio.Caption = ""
        lblDtFinal.Caption = ""
        cmdExporta.Enabled = False
    End Sub
    Private Sub txCracha_GotFocus() Handles txCracha.GotFocus
        On Error Resume Next
        txCracha.SelectionStart = 0
        txCracha.SelectionLength = Len(txCracha.Text)
        ' Clearing fPessoa makes the next search position CRMATR1 on the found person again.
        fPessoa = False
    End Sub
    Private Sub txColabs_GotFocus() Handles txColabs.GotFocus
        On Error Resume Next
        txColabs.SelectionStart = 0
        txColabs.SelectionLength = Len(txColabs.Text)
    End Sub
    ''' <summary>
    ''' Writes minutes as hours, a comma and two-digit minutes, then parses the text with CDbl, so
    ''' 45 gives 0,45 and 135 gives 2,15. The parse depends on the comma being the current decimal
    ''' separator.
    ''' </summary>
    Private Function ConvInt2QH(ByVal pMinutos As Short) As Double
        If pMinutos < 60 Then
            ConvInt2QH = CDbl("0," & Format6(pMinutos, "0#", 0, 0))
        Else
            ConvInt2QH = CDbl(CStr(pMinutos \ 60) & "," & Format6(pMinutos Mod 60, "0#", 0, 0))
        End If
    End Function

    ''' <summary>
    ''' Only a full six-digit competence rebuilds the period, fills the dates and checks
    ''' CPA_PROC_PENDENTE for pending processing, which shows the link. Any change, complete or not,
    ''' clears the sheet labels and disables the export.
    ''' </summary>
    Private Sub txCompetencia_Change() Handles txCompetencia.Change
        If txCompetencia.Text <> "" And CRBiblioteca.GetTextBoxValue(txCompetencia).Length = 6 Then
            sMontaPeriodo()
            txDataInicial.Text = Oper.DataInicio
            txDataFinal.Text = Oper.DataTermino
            TxCompFolha.Text = CR77Lib.oModObj.GetTextBoxValue(txCompetencia)
            '--Verifica se existe PP pendente no periodo
            Sql = "Select * from CPA_PROC_PENDENTE where Competencia =" & CRBiblioteca.GetTextBoxValue(Me.txCompetencia)
            Dim rsPend As ADODB.Recordset = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
            If Not rsPend.EOF Then
                LnkProcPendente.Visible = True
                LnkProcPendente.Text = "Existem colaboradores com processamento pendente! Clique aqui para visualizar."
            Else
                LnkProcPendente.Visible = False
                LnkProcPendente.Text = ""
            End If
            rsPend.Close()
        Else
            txDataInicial.Text = ""
            txDataFinal.Text = ""
            TxCompFolha.Text = ""
            LnkProcPendente.Visible = False
            LnkProcPendente.Text = ""
        End If
        lblFolha.Caption = ""
        lblDtInicio.Caption = ""
        lblDtFinal.Caption = ""
        cmdExporta.Enabled = False
    End Sub

    Private Sub LnkProcPendente_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkProcPendente.LinkClicked
        ' The list form's Form_Load is called before its properties are set and Exibe shows it.
        ' The competence is passed as the raw field text converted with CLng, and person code 0.
        My.Forms.f77ListaProcPend.Form_Load()
        My.Forms.f77ListaProcPend.Compentencia = CLng(txCompetencia.Text)
        My.Forms.f77ListaProcPend.CodPes = 0
        My.Forms.f77ListaProcPend.Exibe()
    End Sub

End Class
