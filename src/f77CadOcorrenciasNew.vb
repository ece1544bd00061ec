Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Windows.Forms
Imports ADODB

''' <summary>
''' Screen for the standard time-clock occurrences. It lists them in grGrid1, edits the selected one
''' in frEdicao, prints the register and regenerates the access key table when closed.
''' </summary>
Friend Class f77CadOcorrenciasNew
	Inherits VBLibrary.VB6Form

	Public Event Selecao(ByVal oOcor As o77Ocorrencia)
	Private oCadOcor As New o77CadOcorrenciaNew
	Private oOcor As New o77Ocorrencia
	Private oJ As New o77CadHorario
    Friend Structure TOcorrencia
        Dim Descricao As String
        Dim Rubrica As Short
    End Structure
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Private sUsrPrivInd As String = ""
		
    ''' <summary>
    ''' While this is True, the Change and Click handlers do not switch the toolbar to "2201121",
    ''' the state set after a user edit.
    ''' </summary>
    Private fLoading As Boolean
    Private fInclusao As Boolean
	Private fModoExibe As Boolean
    Private iCodIni As Short
    Public bGeraTabAux As Boolean = True

    Private Sub chkCausaExcecao_Click() Handles chkCausaExcecao.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub

    Private Sub chkDesabilitada_Click() Handles chkDesabilitada.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub

    Private Sub chkOcorPortal_Click() Handles chkOcorPortal.Click
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object)
        On Error GoTo L1

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SELECT"
                RaiseEvent Selecao(oOcor)
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                fInclusao = False
                frEdicao.Enabled = True
                frEdicao.Caption = "Edição"
                CRTBAR1.CR_SetBarra("2202121")

            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                sLimpaTela()
                fInclusao = True
                oOcor = New o77Ocorrencia
                ' A new occurrence is a user one: the next free code from 50 on, without
                ' sindicato or tipo pessoa.
                txCodOcorr.Text = CStr(oCadOcor.Proximo())
                lblTipo.Caption = "Usuário"
                frGeracao.Visible = False
                txSindicato.Text = ""
                txTpPessoa.Text = ""
                cmdPList.Item(1).Enabled = False
                cmdPList.Item(2).Enabled = False
                txDuracao.Enabled = False
                chkOcorPortal.Enabled = True
                chkDesabilitada.Enabled = True
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                CRTBAR1.CR_SetBarra("2202121")

            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                If Trim(txDescrOcorr.Text) = "" Then
                    oErr.CR_ExibeErros(152, "", 16, "Crítica", 1)
                    Exit Sub
                End If

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                If oOcor Is Nothing Then oOcor = New o77Ocorrencia
                With oOcor
                    .Codigo = CShort(txCodOcorr.Text)
                    .Descricao = txDescrOcorr.Text
                    ' The duration is shown as hours (NN,NN); it is kept in minutes.
                    .Duracao = oJ.ConvQH2Inteiro(Val(Replace(txDuracao.Text, ",", ".")), False)
                    .CodRubrica = Val(txCodRubrica.Text)
                    .Opcional = If(optGeracao(1).Value, 1, 0)
                    .CausaExcecao = chkCausaExcecao.Value
                    .VeNoPortal = chkOcorPortal.Value
                    .Desabilitada = chkDesabilitada.Value
                    ' Another sindicato or tipo pessoa on a system code saves a row of its own.
                    .Sindicato = If(Trim(txSindicato.Text) = "", "XXX", Trim(txSindicato.Text))
                    .TpPessoa = If(Trim(txTpPessoa.Text) = "", "XX", Trim(txTpPessoa.Text))
                End With
                oCadOcor.Salva(oOcor)

                oAudit.CR_Registra("Cad. Ocorrências/" & If(fInclusao, "Inclui/", "Edita/") & "Código: " & txCodOcorr.Text)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBCancela)

            Case "CANCELA"
                fInclusao = False
                sLimpaTela()
                frEdicao.Enabled = False
                frEdicao.Caption = "<...>"
                txCodOcorr.Text = ""
                txSindicato.Text = ""
                txTpPessoa.Text = ""
                sCarregaGrid()
                CRTBAR1.CR_SetBarra("1202221")

            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprime, 0) Then Exit Sub
                sImprime()
        End Select

L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        CR_s77ExibeMsg(Err, "Operação")
        Resume L0
    End Sub

    'Carrega tela de pre-selecao
	Private Sub cmdPList_Click(ByRef Index As Short)
        Dim sSelect As String = ""
		
		' The hourglass set here is reset in PL1_Change or PL1_TrapError.
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		'Parametriza e carrega a lista de pre-selecao
		'UPGRADE_WARNING: PL1 se actualizó a CRPLst80.PL. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
		PL1.Indice = Index
		Select Case Index
            Case 0
                'UPGRADE_WARNING: PL. Valor de la propiedad Tipo se actualizó a 0. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crDadosSet
                'UPGRADE_WARNING: PL. Valor de la propiedad Indice se actualizó a 0. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Indice = 0
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Titulo. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Titulo = "Rubricas"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo1. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Campo1 = "rubCodigoRubrica"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo2. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Campo2 = "rubDenominacao"
                ' Only rubricas of company P_EmpRubrica are offered, and only those that are
                ' enabled (rubHabilitada 0 or null) and of type P, D or A.
                sSelect = "RUBRICA WHERE rubCodEmpresa='" & P_EmpRubrica & "'"
                sSelect = sSelect & " AND (rubHabilitada=0 or rubHabilitada is Null)"
                sSelect = sSelect & " AND (rubTipo='P' OR rubTipo='D' OR rubTipo='A')"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Sql. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Sql = sSelect
                'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdCod. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdAlfa. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"
            Case 1
                ' TipoAbragOcor 2 means the sindicato fields hold a lotação throughout this form:
                ' the label, the grid header, this pick list and the name lookups.
                If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                    'UPGRADE_WARNING: PL. Valor de la propiedad Tipo se actualizó a 0. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Tipo = CRPLst80.crEnumTipoPickList.crDadosSet
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Titulo. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Titulo = "Lotação"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo1. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Campo1 = "CodLotacao"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo2. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Campo2 = "lotDenominacao"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo3. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Campo3 = "DePara"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Sql. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Sql = "LOTACAO, CPA_LOTACAO WHERE lotCodEmpresa= '" & P_EmpLotac & "' AND lotCodlotacao=CodLotacao"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdCod. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.SqlOrdCod = "ORDER BY CodLotacao ASC"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdAlfa. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
                Else
                    'UPGRADE_WARNING: PL. Valor de la propiedad Tipo se actualizó a 0. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Tipo = CRPLst80.crEnumTipoPickList.crDadosSet
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Titulo. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Titulo = "Sindicatos"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo1. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Campo1 = "sinCodSindicato"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo2. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Campo2 = "sinNomeSindicato"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad Sql. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdCod. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.SqlOrdCod = "ORDER BY sinCodSindicato ASC"
                    'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdAlfa. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                    PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
                End If
            Case 2
                'UPGRADE_WARNING: PL. Valor de la propiedad Tipo se actualizó a 0. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crDadosSet
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Titulo. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Titulo = "Tipo de Pessoa"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo1. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Campo1 = "tppCodTipoPessoa"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Campo2. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Campo2 = "tppDenominacao"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad Sql. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.Sql = "TIPO_PESSOA"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdCod. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.SqlOrdCod = "ORDER BY tppCodTipoPessoa ASC"
                'UPGRADE_WARNING: PL. Se actualizó la propiedad SqlOrdAlfa. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
                PL1.SqlOrdAlfa = "ORDER BY tppDenominacao ASC"
        End Select
		
		'UPGRADE_WARNING: PL. Se actualizó el método PL1.Ativa. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
		PL1.Ativa()
	End Sub
	
	Private Sub sImprime()
		On Error GoTo Err_Imprime
		
		
		Dim vErro As Object
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios
		
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Cadastro de Ocorrências")
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		Report1.SelectionFormula = ""
		
		Report1.SetFormula("Empresa = '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
		Report1.SetFormula("CodEmpresa = '" & HSIS.CodEmpresa & "'", 1)
		Report1.ReportFileName = CR_f76MontaNomeExterno("ptoCadOcor.rpt", True, 0)
		' When Action(1) returns False, the report's own error code and message are shown, since
		' no error is raised.
		If Not Report1.Action(1) Then
			vErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If
	
Exit_Imprime: 
		VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
		Exit Sub 
		
Err_Imprime: 
		vErro = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
		' A return of 5 from CR_ExibeErros continues at the statement after the failing one. Any
		' other value abandons printing.
		If vErro = 5 Then
			Resume Next
		Else
			Resume Exit_Imprime
		End If
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

		Me.Icon = FMDI.Icon
		CR_s77SetLeftPos(Me, 0)
		
		CR77LibRelats.CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)
		CrMsgAviso1.Inicializa()
        sUsrPrivInd = L_LIB.A_Priv.CadOcorrPonto
		lblRubrica.Caption = ""
		lblSindicato.Caption = ""
		lblTpPessoa.Caption = ""
		
		'UPGRADE_WARNING: PL. Se actualizó la propiedad DBClasse. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
		PL1.DBClasse = HSIS.BDClasse
		
		'UPGRADE_WARNING: PL. Se actualizó la propiedad DBConexao. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
		SetaConexao(PL1.DBConexao)
		
		oCadOcor.BDClasse = HSIS.BDClasse
		SetaConexao(oCadOcor.BDConexao)
		
		' "1202221" is the toolbar state with no record selected. Exibe sets it again after
		' choosing selection mode.
		CRTBAR1.CR_SetBarra("1202221")
		
        'Se for lotacao tenho mudar o nome
        If L_LIB.oRegParam.TipoAbragOcor = 2 Then
            lblNome.Caption = "Lotação"
        End If

	End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        
    On Error Resume Next

        ' An error raised inside verificaUnload comes back here and is skipped. The rest of
        ' verificaUnload then does not run, including closing the message and clearing
        ' bGeraTabAux, and the form still closes.
        verificaUnload()

    End Sub
	
	''' <summary>
	''' Regenerates the access key table once per form instance, first for 0 and then for 1000000. A
	''' caller can set bGeraTabAux to False beforehand to skip it.
	''' </summary>
	Private Sub verificaUnload()
        If bGeraTabAux Then
            CrMsgAviso1.Exibe("Aguarde! Gerando a chave de acesso...")
            ' DoEvents lets the waiting message paint before each long call.
            VBLibrary.VB6Methods.DoEvents6()

            L_LIB.sGeraTabDetalhe(0)
            VBLibrary.VB6Methods.DoEvents6()

            L_LIB.sGeraTabDetalhe(1000000)
            VBLibrary.VB6Methods.DoEvents6()

            CrMsgAviso1.Fecha()
            bGeraTabAux = False
        End If
	End Sub
	
    Private Sub grGrid1_Click() Handles grGrid1.Click
        Dim gr As DataGridView

        Try
            gr = grGrid1

            ' An empty code cell starts a new record through the toolbar's Novo button instead of
            ' loading one.
            If gr.CurrentRow.Cells.Item(0).Value.Equals(String.Empty) Then
                txCodOcorr.Text = ""
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crNovo)
            Else
                txCodOcorr.Text = CShort(gr.CurrentRow.Cells.Item(0).Value)
                txDescrOcorr.Text = gr.CurrentRow.Cells.Item(2).Value.ToString

                If gr.CurrentRow.Cells.Item(2).Value.ToString <> "" Then
                    ' sCarregaGrid builds cell 2 as code, " - ", name, so the code is the trimmed
                    ' text before the first hyphen. For example, "012 - Metalúrgicos" gives "012".
                    txSindicato.Text = Trim(Microsoft.VisualBasic.Left(gr.CurrentRow.Cells.Item(2).Value.ToString, InStr(1, gr.CurrentRow.Cells.Item(2).Value.ToString, "-") - 1))
                    If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                        lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeLotacaoPonto((Trim(txSindicato.Text)))
                    Else
                        lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeSindicato((Trim(txSindicato.Text)))
                    End If
                Else
                    txSindicato.Text = ""
                    lblSindicato.Caption = ""
                End If

                txTpPessoa.Text = gr.CurrentRow.Cells.Item(3).Value.ToString
                lblTpPessoa.Caption = CR77Lib.oModObj.CR_fGetNomeTipoPessoa((Trim(txTpPessoa.Text)))

                ' sCarregaObjeto reloads the description and flags from the data, replacing what
                ' was copied from the grid above.
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2102111")
            End If
        Catch e1 As System.IndexOutOfRangeException
            MessageBox.Show(e1.Message & e1.StackTrace, "grGrid1_Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.StackTrace, "grGrid1_Click", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub grGrid1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grGrid1.DoubleClick
        Dim gr As DataGridView

        Try
            gr = grGrid1

            If gr.CurrentRow.Cells.Item(0).Value.Trim = "" Then
                txCodOcorr.Text = ""
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crNovo)
            Else
                txCodOcorr.Text = CShort(gr.CurrentRow.Cells.Item(0).Value)
                txDescrOcorr.Text = gr.CurrentRow.Cells.Item(1).Value
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crEditar)

            End If
        Catch e1 As System.IndexOutOfRangeException
            MessageBox.Show(e1.Message & e1.StackTrace, "grGrid1_DoubleClick", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.StackTrace, "grGrid1_DoubleClick", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

	Private Sub optGeracao_Click(ByRef Index As Short)
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' When Status is False, the field for that index and its name are cleared, and the button
		' dependency rules below are not re-run.
		If Status = False Then
			'UPGRADE_WARNING: PL. Se detectó el uso del evento Change de PL. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A84D3CE1-61DF-400B-ACB3-2051D4CC36EE"'
			Select Case Indice
                Case 0
                    'Limpa campos da Pick List
                    txCodRubrica.Text = ""
                    lblRubrica.Caption = ""
                Case 1
                    'Limpa campos da Pick List
                    txSindicato.Text = ""
                    lblSindicato.Caption = ""
                Case 2
                    'Limpa campos da Pick List
                    txTpPessoa.Text = ""
                    lblTpPessoa.Caption = ""
            End Select
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If
		
		'UPGRADE_WARNING: PL. Se detectó el uso del evento Change de PL. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A84D3CE1-61DF-400B-ACB3-2051D4CC36EE"'
        Select Case Indice
            Case 0
                txCodRubrica.Text = PL1.Retorno1
                lblRubrica.Caption = PL1.Retorno2
            ' For a lotação, the stored code is Retorno3, the DePara field set as Campo3 in
            ' cmdPList_Click, not CodLotacao from Retorno1.
            Case 1
                If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                    txSindicato.Text = PL1.Retorno3
                    lblSindicato.Caption = PL1.Retorno2
                Else
                    txSindicato.Text = PL1.Retorno1
                    lblSindicato.Caption = PL1.Retorno2
                End If
            Case 2
                txTpPessoa.Text = PL1.Retorno1
                lblTpPessoa.Caption = PL1.Retorno2
        End Select

        ' This is the same dependency rule as in sCarregaObjeto. It is re-run after every
        ' successful pick so the buttons follow the fields just filled.
        If L_LIB.oRegParam.TipoAbragOcor = 0 Or L_LIB.oRegParam.TipoAbragOcor = 2 Then
            If txSindicato.Text = "" Then
                cmdPList.Item(2).Enabled = False
            Else
                cmdPList.Item(2).Enabled = True
            End If
        Else
            If txTpPessoa.Text = "" Then
                cmdPList.Item(1).Enabled = False
            Else
                cmdPList.Item(1).Enabled = True
            End If
        End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		'UPGRADE_WARNING: PL. Se actualizó el método PL1.TrapErros. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
	End Sub
	
	Private Sub txCodRubrica_Change() Handles txCodRubrica.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub

    Private Sub txDescrOcorr_Change() Handles txDescrOcorr.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub
	
	Private Sub txDuracao_Change() Handles txDuracao.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub
	
	Private Sub txDuracao_KeyPress(ByRef KeyAscii As Short) Handles txDuracao.KeyPress
		
		' Enter is dropped because txDuracao is multiline and would otherwise take a line break.
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		
		' A typed "." (46) becomes "," to match the (NN,NN) format.
		If KeyAscii = 46 Then
			KeyAscii = Asc(",")
		End If
		
	End Sub
	
	Private Sub txSindicato_Change() Handles txSindicato.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub
	
	Private Sub txTpPessoa_Change() Handles txTpPessoa.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2201121")
        End If
    End Sub
	
	'Exibe form usado para selecionar item na lista
    Public Overloads Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short, Optional ByRef pHabilit As Boolean = False)


        'Esta variável determina que os botões mostrados serão usados
        'para seleção de informações e inibe a exibição dos outros
        'UPGRADE_WARNING: CRTBAR1. Se actualizó la propiedad CR_MostraTitulo. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        'UPGRADE_WARNING: CRTBAR1. Se actualizó la propiedad CR_PermiteSelecao. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
        CRTBAR1.CR_PermiteSelecao = ModoSelecao

        'Ativa menu para acerto da toolbar
        CRTBAR1.CR_SetBarra("1202221")

        fModoExibe = ModoSelecao
        iCodIni = pCodigo

        ' txCodOcorr shows the starting code until a row is clicked.
        txCodOcorr.Text = pCodigo

        CrMsgAviso1.Exibe("Aguarde! Carregando as ocorrências...")
        VBLibrary.VB6Methods.DoEvents6()

        ' pHabilit is passed through unchanged to Carrega.
        sCarregaGrid(pHabilit)

        VBLibrary.VB6Methods.DoEvents6()
        CrMsgAviso1.Fecha()

        Me.Show(0, Nothing)

    End Sub

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)

        'UPGRADE_WARNING: CRTBAR1. Se actualizó la propiedad CR_MostraTitulo. Haga clic aquí para más información: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="A9DD1F0A-D308-4CA1-9B3C-AF4F8EDD68FA"'
        CRTBAR1.CR_MostraTitulo(Mostra)

    End Sub

    Private Sub sMontaGrid()
        Dim Col As DataGridViewTextBoxColumn

        With grGrid1
            .SuspendLayout()
            ' The column set is rebuilt on every load, so the header of column 2 follows the
            ' current TipoAbragOcor.
            .Rows.Clear()
            .Columns.Clear()
            VBLibrary.VB6Methods.DoEvents6()

            ' Column positions are fixed: 0 code, 1 description, 2 sindicato or lotação, 3 tipo
            ' pessoa, 4 G, 5 T, 6 rubrica. The click handlers, sBuscaCor2 and grGrid1_CellPainting
            ' read cells by these indexes.
            Col = New DataGridViewTextBoxColumn
            Col.Name = "col1"
            Col.HeaderText = "Cód."
            Col.Width = 43
            Col.Frozen = True
            .Columns.Add(Col)

            Col = New DataGridViewTextBoxColumn
            Col.Name = "col2"
            Col.HeaderText = "Descricao"
            Col.Width = 253
            Col.Frozen = True
            .Columns.Add(Col)

            Col = New DataGridViewTextBoxColumn
            Col.Name = "col3"
            If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                Col.HeaderText = "Lotação"
            Else
                Col.HeaderText = "Sindicato"
            End If
            Col.Width = 267
            Col.Frozen = True
            .Columns.Add(Col)

            Col = New DataGridViewTextBoxColumn
            Col.Name = "col4"
            Col.HeaderText = "Tipo Pessoa"
            Col.Width = 67
            Col.Frozen = True
            .Columns.Add(Col)

            Col = New DataGridViewTextBoxColumn
            Col.Name = "col5"
            Col.HeaderText = "G"
            Col.Width = 30
            Col.Frozen = True
            Col.DefaultCellStyle.NullValue = Nothing
            .Columns.Add(Col)

            Col = New DataGridViewTextBoxColumn
            Col.Name = "col6"
            Col.HeaderText = "T"
            Col.Width = 30
            Col.Frozen = True
            Col.DefaultCellStyle.NullValue = Nothing
            .Columns.Add(Col)

            Col = New DataGridViewTextBoxColumn
            Col.Name = "col7"
            Col.HeaderText = "Rubrica"
            Col.Width = 47
            Col.Frozen = True
            ' The rubrica column is typed Int32 with 0 for null, so an unset rubrica shows 0.
            Col.ValueType = GetType(System.Int32)
            Col.DefaultCellStyle.NullValue = 0
            .Columns.Add(Col)

            .ResumeLayout()
        End With
    End Sub

    Private Sub sCarregaGrid(Optional ByRef pHabilit As Boolean = False)
        Dim I As Short
        Dim grRow As DataGridViewRow

        Try
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            ' While the grid loads, control events do not switch the toolbar.
            fLoading = True

            sMontaGrid()
            grGrid1.RowsDefaultCellStyle.SelectionBackColor = Color.FromArgb(230, 230, 230)
            With grGrid1
                .SuspendLayout()

                ' A starting code of 0 is loaded from 1.
                If iCodIni = 0 Then iCodIni = 1

                Dim Ocorrencias As o77CadOcorrenciaNew = oCadOcor

                Ocorrencias.Consiste()

                Call Ocorrencias.Carrega(iCodIni, 0, "", "", pHabilit)

                I = 0
                ' This loop reuses the form field oOcor as its variable.
                For Each oOcor In Ocorrencias.Ocorrencias
                    I = I + 1
                    grRow = New DataGridViewRow
                    grRow.CreateCells(grGrid1)
                    With grGrid1

                        ' Codes are padded to at least four digits, so 7 becomes "0007".
                        ' grGrid1_Click converts the text back with CShort, and sBuscaCor2 and the
                        ' cell painter group rows on it.
                        grRow.Cells(0).Value = VBLibrary.VB6Methods.Format6(oOcor.Codigo, "000#", 0, 0)
                        grRow.Cells(0).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        grRow.Cells(1).Value = oOcor.Descricao
                        grRow.Cells(1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        grRow.Cells(2).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                            ' "XXX" in Sindicato, like "XX" in TpPessoa below, marks no value. It
                            ' is shown as an empty cell, which grGrid1_Click reads back as no
                            ' sindicato.
                            If oOcor.Sindicato <> "XXX" Then
                                grRow.Cells(2).Value = oOcor.Sindicato & " - " & CR77Lib.oModObj.CR_fGetNomeLotacaoPonto(oOcor.Sindicato)
                            Else
                                grRow.Cells(2).Value = ""
                            End If
                        Else
                            If oOcor.Sindicato <> "XXX" Then
                                grRow.Cells(2).Value = oOcor.Sindicato & " - " & CR77Lib.oModObj.CR_fGetNomeSindicato(oOcor.Sindicato)
                            Else
                                grRow.Cells(2).Value = ""
                            End If
                        End If
                        grRow.Cells(3).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        If oOcor.TpPessoa <> "XX" Then
                            grRow.Cells(3).Value = oOcor.TpPessoa
                        Else
                            grRow.Cells(3).Value = ""
                        End If

                        grRow.Cells(4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ' G shows "O" when Opcional is 0 and "P" for any other value.
                        grRow.Cells(4).Value = If(oOcor.Opcional = 0, "O", "P")
                        grRow.Cells(5).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ' T shows "S" for codes below 50 or from 550 up, and "U" otherwise.
                        If oOcor.Codigo < 50 Or oOcor.Codigo >= 550 Then
                            grRow.Cells(5).Value = "S"
                        Else
                            grRow.Cells(5).Value = "U"
                        End If
                        grRow.Cells(6).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        grRow.Cells(6).ValueType = GetType(System.Int32)
                        If oOcor.CodRubrica <> 0 Then
                            grRow.Cells(6).Value = CInt(oOcor.CodRubrica)
                        Else
                            grRow.Cells(6).Value = 0
                        End If
                        .Rows.Add(grRow)
                        VBLibrary.VB6Methods.DoEvents6()
                    End With
                Next
                VBLibrary.VB6Methods.DoEvents6()
                Ocorrencias = Nothing
                Call sBuscaCor2()
                VBLibrary.VB6Methods.DoEvents6()

            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Carga da Tela", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Finally
            fLoading = False
            grGrid1.ResumeLayout()
            ' oOcor stays Nothing after a grid load until sCarregaObjeto assigns a record.
            oOcor = Nothing
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        End Try
    End Sub

    Private Sub sBuscaCor2()
        Dim strTipoFolha As String
        Dim blnAlter As Boolean

        Try
            blnAlter = False
            strTipoFolha = ""

            For Each Row As DataGridViewRow In grGrid1.Rows
                ' Consecutive rows with the same code form a group. Each new code toggles
                ' blnAlter, so every other group gets the highlight colour. This relies on rows
                ' with equal codes being adjacent, as loaded.
                If Row.Cells(0).Value <> strTipoFolha Then
                    'if not the same, change the color of the row 
                    'and set the current type to the type of row present now
                    strTipoFolha = Row.Cells(0).Value
                    If blnAlter = False Then
                        Row.DefaultCellStyle.BackColor = VBLibrary.VB6Support.FromOleColor6(12648447)
                        blnAlter = True
                    Else
                        blnAlter = False
                    End If
                Else
                    If blnAlter = True Then
                        Row.DefaultCellStyle.BackColor = VBLibrary.VB6Support.FromOleColor6(12648447)
                    End If

                End If
            Next
            VBLibrary.VB6Methods.DoEvents6()
            grGrid1.ClearSelection()

        Catch e1 As System.IndexOutOfRangeException
            MessageBox.Show(e1.Message & e1.StackTrace, "sBuscaCor2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.StackTrace, "sBuscaCor2", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub sCarregaObjeto()
        On Error GoTo ErrorHandler

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' sLimpaTela sets fLoading back to False when it returns, so the assignments after that
        ' call run with it cleared.
        fLoading = True

        sLimpaTela()

        ' Set to P_EmpRubrica, the company the rubrica pick list also filters on, before the
        ' CR_fGetNomeRub lookup below.
        oModObj.CR_CodEmpTabela = P_EmpRubrica

        With oCadOcor
            ' Loads a single code, passed as both bounds, restricted to the selected row's
            ' sindicato and tipo pessoa. Only the first item, index 1, is edited.
            Call .Carrega(Val(txCodOcorr.Text), Val(txCodOcorr.Text), Trim(txSindicato.Text), Trim(txTpPessoa.Text), False)

            If Not .Ocorrencias Is Nothing Then
                oOcor = .Ocorrencias.Item(1)
                With oOcor
                    ' Codes below 50 or from 550 up are treated here as system occurrences, which
                    ' get the generation frame and both pick lists. Every other code is a user
                    ' occurrence, and its sindicato and tipo pessoa are cleared. The grid's T
                    ' column uses the same ranges.
                    If .Codigo < 50 Or .Codigo >= 550 Then
                        frGeracao.Visible = True
                        lblTipo.Caption = "Sistema"
                        Me.cmdPList.Item(1).Enabled = True
                        Me.cmdPList.Item(2).Enabled = True
                        chkOcorPortal.Value = System.Windows.Forms.CheckState.Unchecked
                        chkDesabilitada.Value = System.Windows.Forms.CheckState.Unchecked
                        chkOcorPortal.Enabled = False
                        ' A system code with neither sindicato nor tipo pessoa cannot be marked
                        ' Desabilitada. Portal visibility is always unchecked and locked for
                        ' system codes.
                        If Trim(txSindicato.Text) = "" And Trim(txTpPessoa.Text) = "" Then
                            chkDesabilitada.Enabled = False
                        Else
                            chkDesabilitada.Enabled = True
                        End If

                    Else
                        frGeracao.Visible = False
                        lblTipo.Caption = "Usuário"
                        txSindicato.Text = ""
                        lblSindicato.Caption = ""
                        txTpPessoa.Text = ""
                        lblTpPessoa.Caption = ""
                        Me.cmdPList.Item(1).Enabled = False
                        Me.cmdPList.Item(2).Enabled = False
                        chkOcorPortal.Enabled = True
                        chkDesabilitada.Enabled = True
                    End If
                    txDescrOcorr.Text = .Descricao
                    ' The duration goes through oJ.ConvInt2QH and is shown with two decimals. The
                    ' "(NN,NN)" hint and txDuracao_KeyPress use a comma as the decimal mark.
                    txDuracao.Text = VBLibrary.VB6Methods.Format6(oJ.ConvInt2QH(.Duracao), "#,##0.00", 0, 0)
                    ' The duration can be edited only for codes 8 to 17, 27, 28 and 36 to 47. The
                    ' two checks below add the last ranges.
                    If .Codigo >= 8 And .Codigo <= 17 Then
                        txDuracao.Enabled = True
                    Else
                        txDuracao.Enabled = False
                    End If

                    If .Codigo >= 36 And .Codigo <= 47 Then
                        txDuracao.Enabled = True
                    End If

                    If .Codigo = 27 Or .Codigo = 28 Then
                        txDuracao.Enabled = True
                    End If

                    If .Opcional = 0 Then optGeracao(0).Value = True Else optGeracao(1).Value = True

                    ' When the generation cannot be edited for this code, it is forced to
                    ' Habilitado and that option is locked.
                    If .PermiteEditarGeracao(.Codigo) Then
                        frGeracao.Enabled = True
                        optGeracao(0).Enabled = True
                    Else
                        frGeracao.Enabled = False
                        optGeracao(0).Value = True
                        optGeracao(0).Enabled = False
                    End If

                    chkCausaExcecao.Value = .CausaExcecao
                    chkOcorPortal.Value = .VeNoPortal
                    chkDesabilitada.Value = .Desabilitada
                    txCodRubrica.Text = CStr(oOcor.CodRubrica)
                    lblRubrica.Caption = oModObj.CR_fGetNomeRub(Val(txCodRubrica.Text))

                    ' This runs after the PermiteEditarGeracao block. So when UsaHorNotExtendida
                    ' is 0, code 32 always ends with Desabilitado selected and the exception flag
                    ' locked, overriding the earlier choice.
                    If L_LIB.oRegParam.UsaHorNotExtendida = 0 And .Codigo = 32 Then
                        optGeracao(1).Value = True
                        chkCausaExcecao.Enabled = False
                    End If

                    If .Sindicato <> "XXX" Then
                        txSindicato.Text = .Sindicato
                        If L_LIB.oRegParam.TipoAbragOcor = 2 Then
                            lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeLotacaoPonto(.Sindicato)
                        Else
                            lblSindicato.Caption = CR77Lib.oModObj.CR_fGetNomeSindicato(.Sindicato)
                        End If
                    End If
                    If .TpPessoa <> "XX" Then
                        txTpPessoa.Text = .TpPessoa
                        lblTpPessoa.Caption = CR77Lib.oModObj.CR_fGetNomeTipoPessoa(.TpPessoa)
                    End If
                    ' With TipoAbragOcor 0 or 2, the tipo pessoa button (index 2) needs a
                    ' sindicato or lotação first. With any other value, the sindicato button
                    ' (index 1) needs a tipo pessoa first. PL1_Change applies the same rule after
                    ' each pick.
                    If L_LIB.oRegParam.TipoAbragOcor = 0 Or L_LIB.oRegParam.TipoAbragOcor = 2 Then
                        If txSindicato.Text = "" Then
                            Me.cmdPList.Item(2).Enabled = False
                        Else
                            Me.cmdPList.Item(2).Enabled = True
                        End If
                    Else
                        If txTpPessoa.Text = "" Then
                            Me.cmdPList.Item(1).Enabled = False
                        Else
                            Me.cmdPList.Item(1).Enabled = True
                        End If
                    End If

                    ' This must stay after the rules above. For codes 50 to 549 it disables both
                    ' pick lists, whatever the sindicato and tipo pessoa fields hold.
                    If Val(txCodOcorr.Text) > 49 And Val(txCodOcorr.Text) < 550 Then
                        Me.cmdPList.Item(1).Enabled = False
                        Me.cmdPList.Item(2).Enabled = False
                    End If

                End With
            End If
        End With

GoTo ExitHandler
ErrorHandler:
        CR_s77ExibeMsg(Err, "Busca Dados")
        Resume ExitHandler
        Resume
ExitHandler:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

    Private Sub grGrid1_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grGrid1.CellPainting

        Try
            ' Column 0 is drawn as one merged cell per code group. The code text appears only on
            ' the group's first row, and the bottom line only where the next row's code differs.
            ' Row -1 is the header and keeps the default painting.
            If e.ColumnIndex = 0 AndAlso e.RowIndex <> -1 Then

                Using gridLinesBrush As Brush = New SolidBrush(Me.grGrid1.GridColor), cellBackgroundBrush As Brush = New SolidBrush(e.CellStyle.BackColor)
                    Using gridLinesPen As Pen = New Pen(gridLinesBrush)

                        e.Graphics.FillRectangle(cellBackgroundBrush, e.CellBounds)

                        ' Draw the bottom line only if this is the last cell of the same category.
                        If e.RowIndex < Me.grGrid1.Rows.Count - 2 AndAlso Me.grGrid1.Rows(e.RowIndex + 1).Cells(e.ColumnIndex).Value.ToString() <> e.Value.ToString() Then
                            e.Graphics.DrawLine(gridLinesPen, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right - 1, e.CellBounds.Bottom - 1)
                        End If


                        ' Draw the right-side border very lightly
                        e.Graphics.DrawLine(gridLinesPen, e.CellBounds.Right - 1, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom)

                        ' Draw the category text only if it is the first cell in that category
                        If e.Value IsNot Nothing AndAlso (e.RowIndex <= 0 OrElse Me.grGrid1.Rows(e.RowIndex - 1).Cells(e.ColumnIndex).Value.ToString() <> e.Value.ToString()) Then

                            e.Graphics.DrawString(CStr(e.Value), e.CellStyle.Font, Brushes.Black, CSng(e.CellBounds.X + 2), CSng(e.CellBounds.Y + 5), StringFormat.GenericDefault)
                        End If

                        ' Mark the Paint event as handled
                        e.Handled = True

                    End Using
                End Using
            End If
        Catch e1 As System.IndexOutOfRangeException
            MessageBox.Show(e1.Message & e1.StackTrace, "grGrid1_CellPainting", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message & ex.StackTrace, "grGrid1_CellPainting", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'Limpa dados da tela
    Private Sub sLimpaTela()
        On Error GoTo ErrorHandler

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        ' The occurrence code is never typed in. It always comes from the grid or from Exibe.
        txCodOcorr.Enabled = False
        txDescrOcorr.Text = ""
        txCodRubrica.Text = ""

        txDuracao.Text = ""
        lblRubrica.Caption = ""

        chkCausaExcecao.Value = System.Windows.Forms.CheckState.Unchecked
        chkOcorPortal.Value = System.Windows.Forms.CheckState.Unchecked
        chkDesabilitada.Value = System.Windows.Forms.CheckState.Unchecked

        optGeracao(0).Value = True
        frGeracao.Enabled = False

        lblSindicato.Caption = ""
        lblTpPessoa.Caption = ""

        GoTo ExitHandler
ErrorHandler:
        CR_s77ExibeMsg(Err, "Limpeza da Tela")
        Resume ExitHandler
ExitHandler:
        fLoading = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
    End Sub

End Class
