' Lists the days with pending processing for one employee badge within a competency, and the
' people who have such pending days. On load the form connects each manager object to the
' database, configures the CRMATR1 person selector, fills the competency box and fills ListCol
' with every person who has pending records. Pressing Busca, clicking a name in ListCol or
' confirming a person in CRMATR1 all run cmdBusca_Click. That method builds the period dates and
' has sCarregaGrade put each pending day and its origin into List1. External callers set
' Compentencia and CodPes, then call Exibe, which limits ListCol to that person and locks the
' search controls.
Imports VBLibrary
Imports ADODB

Friend Class f77ListaProcPend
    Inherits VBLibrary.VB6Form


    Private oCadAFDGerenciador As New o77AFDGerenciador
    Private oCadPes As New o77CadPessoa
    Private oPessoa As New o77PessoaPto
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' Set to True only while sCarregaGrade is filling List1.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' True while CRMATR1_Resposta drives the search, so that cmdBusca_Click does not push the same
    ''' person back into CRMATR1.
    ''' </summary>
    Private fPessoa As Boolean
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    'Impressao Relatorio
    Private oAFDTR3 As New o77AFDTR3
    Dim oAFDMgr As New o77AFDGerenciador
    ''' <summary>
    ''' Start and end of the period as dd/mm/yyyy strings, filled by cmdBusca_Click and passed to
    ''' sCarregaGrade.
    ''' </summary>
    Private Di As String = ""
    Private Df As String = ""
    Dim oPeriodo As New o77Periodo
    ''' <summary>
    ''' Competency number handed in by the caller before Exibe; it is shown as four digits, a slash
    ''' and two digits, so 202403 displays as 2024/03.
    ''' </summary>
    Private mCompetencia As Long
    ''' <summary>
    ''' Person code handed in before Exibe; zero means no person filter in sCarregaLista.
    ''' </summary>
    Private mCodPes As Long

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Public Property Compentencia() As Long
        Get
            Compentencia = mCompetencia
        End Get
        Set(ByVal Value As Long)
            mCompetencia = Value
        End Set
    End Property
    Public Property CodPes() As Long
        Get
            CodPes = mCodPes
        End Get
        Set(ByVal Value As Long)
            mCodPes = Value
        End Set
    End Property

    Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Stops with an error message when the badge or the competency is empty, before any database
    ''' work.
    ''' </summary>
    Private Sub cmdBusca_Click() Handles cmdBusca.Click

        ' validações para inclusão.
        If txCracha.Text = "" Then                                                    'Se Não preencheu o CRACHA na consulta
            oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            Exit Sub
        End If
        'Verifica se informou a competencia
        If CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia) = "" Then
            oErr.CR_ExibeErros(535, "", 16, "Crítica", 1)
            Exit Sub
        End If
        If txCracha.Text = "" Then                                                    'Se Não preencheu o CRACHA na consulta
            oErr.CR_ExibeErros(972, "", 16, "Crítica", 1)
            Exit Sub
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        With oPeriodo
            ' Builds the period from the competency and the configured closing day; the start and
            ' end dates become Di and Df.
            .Monta(CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)), L_LIB.oRegParam.DiaFechamPonto)
            Di = VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
            Df = VB6Methods.Format6(.DataTermino, "dd/mm/yyyy", 0, 0)
        End With
        lblPeriodo.Caption = Di & " / " & Df
        oPessoa = oCadPes.BuscaCracha(txCracha.Text)
        ' Skipped when the search came from CRMATR1 itself, because that control already holds
        ' this person.
        If Not fPessoa Then
            Call CRMATR1.CR_SetPessoa(oPessoa.CodPessoa)
        End If
        Call sCarregaGrade(Di, Df)
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
    End Sub
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
    ''' <summary>
    ''' A True status means a person was chosen. The badge is copied in and the search runs with
    ''' fPessoa raised. A False status clears the badge and the results.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        If Status Then
            oPessoa = oCadPes.BuscaPessoa(CRMATR1.CR_oCodPessoa)
            If Not oPessoa Is Nothing Then
                txCracha.Text = oPessoa.Cracha
                fPessoa = True
                Call cmdBusca_Click()
                fPessoa = False
            End If
        Else
            txCracha.Text = ""
            List1.Clear()
            fPessoa = False
        End If
    End Sub

#Region "Controle da Barra de Formulario - CRTBAR1"
    ''' <summary>
    ''' Only the SAI key is handled, and it closes the form. Any error shows a message and restores
    ''' the pointer through TrataRetorno.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios   'Cria nova instancia de classe
        Select Case Button.Key
            Case Is = "SAI"                                                          'Saída
                VB6Methods.Unload6(Me)
                Exit Sub
        End Select
TrataRetorno:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow                                'Libera MousePointer
        Exit Sub
TrataErro:
        Call CR_s77ExibeMsg(Err, "Operação")                                     'Mensagem de Erro
        Resume TrataRetorno                                                      'Libera o MousePointer e retorna ao próximo passo
        Resume
    End Sub
#End Region
    Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Call CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = L_LIB.A_Priv.MARCPENDTE
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = False
        CRTBAR1.CR_SetBarra("0000000")
        fPessoa = False

        oCadAFDGerenciador.BDClasse = HSIS.BDClasse
        SetaConexao(oCadAFDGerenciador.BDConexao)
        oCadPes.BDClasse = HSIS.BDClasse
        SetaConexao(oCadPes.BDConexao)
        oAFDMgr.BDClasse = HSIS.BDClasse
        SetaConexao(oAFDMgr.BDConexao)

        ' CRLibMatric.MATRIC must be configured before CR_fStartMATRIC. If the start fails, the
        ' form unloads and is not filled.
        With CRLibMatric.MATRIC                                                  'Define parametros do CRSELMAT. Obrigatório!
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crMatrEmpregado           'Tipo de Cadastro.
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crFisica                      'Tipo de Pessoa.
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodasSituacoes        'Última Situacao.
            .PermiteSelecao = True                                   'Permite a escolha de um ou mais registros. Senão somente um será escolhido
        End With

        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then                         'Define parametros do CRSELMAT. Obrigatório!
            VB6Methods.Unload6(Me)                                   'Config. os parâmetros. Caso ocorra algum erro, descarrega da Memória.
            Exit Sub
        End If

        Call sCarregaTela()
    End Sub
    Sub Exibe()
        Call sCarregaTela(mCompetencia, mCodPes)
        txCompetencia.Enabled = False
        txCracha.Locked = True
        CRMATR1.Enabled = False
        cmdBusca.Enabled = False
        Show(0, Nothing)
    End Sub
    ''' <summary>
    ''' A zero competency means the active competency from L_LIB; the chosen value is formatted into
    ''' txCompetencia before ListCol is reloaded.
    ''' </summary>
    Private Sub sCarregaTela(Optional ByVal pCompet As Long = 0, Optional ByVal pCodPes As Long = 0)

        If pCompet = 0 Then
            txCompetencia.Text = VB6Methods.Format6(L_LIB.fBuscaCompAtiva(), "####\/##", 0, 0)
        Else
            txCompetencia.Text = VB6Methods.Format6(pCompet, "####\/##", 0, 0)
        End If
        sCarregaLista(pCodPes)
    End Sub
    ''' <summary>
    ''' Asks oCadAFDGerenciador for the pending days of the typed badge within the competency and
    ''' the pDi to pDf range, and adds one List1 line per item.
    ''' </summary>
    Private Sub sCarregaGrade(ByVal pDi As String, ByVal pDf As String)
        On Error GoTo TrataErro

        Dim mResultado As New Collection
        Dim mLista As o77ProcPendentes
        Dim mCont As Short = 0
        Dim mstrTipo As String = ""

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        List1.Clear()
        With oCadAFDGerenciador
            .Competencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
            .DataInicio = pDi
            .DataFim = pDf

            mResultado = .BuscaProcessamentosPendentes(txCracha.Text)

            For Each mLista In mResultado
                mCont += 1
                With mLista
                    ' Origin codes 1, 2 and 3 map to Ponto WEB, Portal and AFD.
                    If .Origem = 1 Then
                        mstrTipo = "Ponto WEB"
                    ElseIf .Origem = 2 Then
                        mstrTipo = "Portal"
                    ElseIf .Origem = 3 Then
                        mstrTipo = "AFD"
                    End If
                    List1.AddItem("Dia pendente: " & VB6Methods.Format6(.DiaPendente, "dd/mm/yyyy", 0, 0) & " [" & mstrTipo & "]", -1)
                End With
                ' Lets the screen repaint between items while a long result is loading.
                VB6Methods.DoEvents6()
            Next
        End With
TrataRetorno:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Any failure shows a message, then TrataRetorno clears fLoading and restores the pointer.
TrataErro:
        CR_s77ExibeMsg(Err, "Carga da Tela")                   '//Mensagem de erro
        Resume TrataRetorno
        Resume
    End Sub

    ''' <summary>
    ''' Errors are ignored here so that releasing the objects never blocks closing the form.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload                         'Descarrega a tela da Memória
        On Error Resume Next
        Call CR_s77SetLeftPos(Me, 1)
        oCadAFDGerenciador = Nothing
        oCadPes = Nothing
        oPessoa = Nothing
    End Sub
    ''' <summary>
    ''' Each ListCol entry is a name padded to 120 characters followed by the badge. The last 20
    ''' characters, trimmed, give back the badge; for example "SILVA" padded plus "1234" yields
    ''' "1234". The list is disabled while the search runs.
    ''' </summary>
    Private Sub ListCol_Click() Handles ListCol.Click
        Dim i As Short
        For i = 0 To ListCol.ListCount - 1
            If ListCol.get_Selected(i) = True Then
                ListCol.Enabled = False
                txCracha.Text = Trim(Microsoft.VisualBasic.Right(ListCol.get_List(i), 20))
                Call cmdBusca_Click()
                ListCol.Enabled = True
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Emptying the badge clears the results and resets the person selector.
    ''' </summary>
    Private Sub txCracha_Change() Handles txCracha.Change
        If txCracha.Text = "" Then
            List1.Clear()
            CRMATR1.CR_Reset()
        End If
    End Sub
    ''' <summary>
    ''' Reads from the shared HSIS connection the distinct names and badges of people with pending
    ''' records in the typed competency for the current company, excluding situation 3 and ordered
    ''' by name. Nothing is loaded when the competency box is empty.
    ''' </summary>
    Sub sCarregaLista(ByVal pCodPes As Long)
        Dim mSQL As String = "", mRs As Recordset

        ListCol.Clear()
        If txCompetencia.Text <> "" Then
            mSQL = "select distinct mteNomeExtenso, Cracha from CPA_PROC_PENDENTE, MATRICULA_EXTERNA, CPA_PESSOA "

            ' Single quotes in the company code are doubled so the value stays inside its SQL
            ' string literal.
            mSQL = mSQL & " Where mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            mSQL = mSQL & " and Competencia=" & CLng(oModObj.GetTextBoxValue(txCompetencia))
            mSQL = mSQL & " and CPA_PESSOA.codpessoa = mtecodpessoa"
            mSQL = mSQL & " and CPA_PROC_PENDENTE.codpessoa = mtecodpessoa"
            mSQL = mSQL & " And mteUltSituacao <> '3'"

            If pCodPes > 0 Then
                mSQL = mSQL & " and mtecodpessoa = " & pCodPes
            End If

            mSQL = mSQL & " order by mteNomeExtenso"

            mRs = HSIS.BDConexao.Execute(mSQL, , 0)

            If Not (mRs.EOF) Then
                While Not (mRs.EOF)
                    ' The name is padded or cut to exactly 120 characters so the badge always
                    ' starts at the same column, which ListCol_Click relies on.
                    ListCol.AddItem(Microsoft.VisualBasic.Left((mRs!mteNomeExtenso.Value & Space(120)), 120) & mRs!Cracha.Value, -1)
                    mRs.MoveNext()
                End While
            End If
            mRs.Close()
            ' When only one person matches, that entry is preselected.
            If ListCol.ListCount = 1 Then
                ListCol.SelectedIndex = 0
            End If
        End If
    End Sub
End Class
