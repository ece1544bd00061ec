' Part of the timecard f77ImgCartaoPonto written for this build: the screen's load, the grid of the
' competence's days that the other parts reload (sCarregaGrade) and the choices coming back from
' the reason and occurrence lists (fCadAFDTMot.Selecao, fCadOcorr.Selecao).
Imports VBLibrary

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    ' Privileges the handlers check under these names: saving an occurrence or a punch, deleting,
    ' opening the calculation listing.
    Private Const SAL As Short = CRSegMgr80.crEnumPrivilegios.crPrivAltera
    Private Const crDelete As Short = CRSegMgr80.crEnumPrivilegios.crPrivExclui
    Private Const crExecutar As Short = CRSegMgr80.crEnumPrivilegios.crConsultaPermitida

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR77Lib.CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = L_LIB.A_Priv.CPONTO

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = False
        CRTBAR1.CR_SetBarra("0000001")

        oDiaPonte = New o77CadDiaPonte
        For Each o As Object In New Object() {oCadPes, oCadHist, oCadOcor, oCadHor, oCadMov, oCPonto, oAFDMgr, oProcessor, oAudAbono, oDiaPonte}
            o.BDClasse = HSIS.BDClasse
            o.BDConexao = HSIS.BDConexao
        Next
        oCPonto.CodEmpresa = HSIS.CodEmpresa
        oAFDMgr.CodEmpresa = HSIS.CodEmpresa
        SetaConexao(PL1.DBConexao)
        PL1.DBClasse = HSIS.BDClasse

        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.Ponto
            .Pessoa = CRSelMat80.crEnumTipoPessoa.Fisica
            .Situacao = CRSelMat80.crEnumUltimaSituacao.Nenhuma
            .PermiteSelecao = True
        End With
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            VB6Methods.Unload6(Me)
            Exit Sub
        End If

        sLimpaJornada()
        txCompetencia.Text = VB6Methods.Format6(L_LIB.fBuscaCompAtiva(), "@@@@/@@", 0, 0)
    End Sub

    ' One row a day of the competence's image (row = Indice): 0 the date, 1 the weekday, 2 to 13
    ' the punches E1..S6, 15 the excused mark, 16 the position in List2 of the schedule in force,
    ' 17 the date again (the key the other parts read). DPP gets the same days for sMontaJornadas.
    Private Sub sCarregaGrade()
        Dim oDP As o77DiaPonto
        Dim iCompet As Integer = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
        Dim vT() As String
        Dim iCol, iHist As Short
        Dim sInicio As String

        Array.Clear(DPP, 0, DPP.Length)
        With grGrid
            .Rows = 1
            .Rows = 35
            .Cols = 18
            vT = New String() {"Data", "Dia", "E1", "S1", "E2", "S2", "E3", "S3", "E4", "S4", "E5", "S5", "E6", "S6", "", "", "", ""}
            For iCol = 0 To 17
                .TextMatrix(0, iCol) = vT(iCol)
            Next
            .ColWidth(16) = 0
            .ColWidth(17) = 0

            For Each oDP In oCPonto.MontaImagem(iCompet, IUP, 0)
                If oDP.Indice < 1 Or oDP.Indice > 32 Then Continue For
                With DPP(oDP.Indice)
                    .Cont = oDP.Indice
                    .idx = oDP.Indice
                    .Data = VB6Methods.Format6(oDP.Data, "dd/mm/yyyy", 0, 0)
                    .Ciclo = oDP.Ciclo
                    .CodHorario = oDP.CodHorario
                    .WDay = VB6Support.Weekday6(CDate(oDP.Data), FirstDayOfWeek.Sunday)
                End With
                If oDP.Indice > DPP(0).Cont Then DPP(0).Cont = oDP.Indice

                vT = New String() {oDP.T1Entrada, oDP.T1Saida, oDP.T2Entrada, oDP.T2Saida, oDP.TEEntrada, oDP.TESaida, _
                                   oDP.T4Entrada, oDP.T4Saida, oDP.T5Entrada, oDP.T5Saida, oDP.T6Entrada, oDP.T6Saida}
                .TextMatrix(oDP.Indice, 0) = DPP(oDP.Indice).Data
                .TextMatrix(oDP.Indice, 1) = CR77Lib.oLib.CR_fDiaDaSemana(DPP(oDP.Indice).WDay)
                For iCol = 0 To 11
                    If Val(vT(iCol)) <> 0 Or Val(Mid(oDP.Controle, iCol + 1, 1)) <> 0 Then
                        .TextMatrix(oDP.Indice, iCol + 2) = VB6Methods.Format6(vT(iCol), "0#:0#", 0, 0)
                    End If
                Next

                ' The schedule in force is the last List2 entry ("n-dd/mm/yyyy-[code] ...") dated on
                ' or before the day; an entry without a date (no admission date) holds from the start.
                For iHist = 1 To List2.ListCount
                    sInicio = Mid(List2.List(iHist - 1), InStr(List2.List(iHist - 1), "-") + 1, 10)
                    If IsDate(sInicio) AndAlso CDate(sInicio) <= CDate(DPP(oDP.Indice).Data) Then
                        .TextMatrix(oDP.Indice, 16) = CStr(iHist)
                    End If
                Next
                If .TextMatrix(oDP.Indice, 16) = "" And List2.ListCount > 0 Then .TextMatrix(oDP.Indice, 16) = "1"
                .TextMatrix(oDP.Indice, 17) = DPP(oDP.Indice).Data

                If oCPonto.TemOcorrenciaAbonada(IUP, iCompet, oDP.Indice) Then
                    .Row = oDP.Indice
                    .Col = 15
                    .CellPicture = ImageList1.ListImages(2).Picture
                End If
            Next
        End With

        sBuscaCores()
    End Sub

    ' The reason chosen in f77CadAFDTMotivos fills the justification that opened it (IndJust: 0 the
    ' occurrence's, 1 the punch's, 2 the excuse of several punches).
    Private Sub fCadAFDTMot_Selecao(ByVal oAFDTMot As o77AFDTMotivo) Handles fCadAFDTMot.Selecao
        Select Case IndJust
            Case 0
                txCodJustificativa.Text = CStr(oAFDTMot.Codigo)
                lblJustificativa.Text = oAFDTMot.Descricao
            Case 1
                txcodJustMarcacao.Text = CStr(oAFDTMot.Codigo)
                lblJustifMarcacao.Caption = oAFDTMot.Descricao
                cmdSalvaMarcacao.Enabled = True
                cmdCancelaMarcacao.Enabled = True
            Case 2
                txcodJustMarcacao2.Text = CStr(oAFDTMot.Codigo)
                lblJustifMarcacao2.Text = oAFDTMot.Descricao
                cmdProcAbonamento.Enabled = True
        End Select
        bExec = False
    End Sub

    ' The occurrence chosen in f77CadOcorrenciasNew becomes the excusing occurrence, checked as if
    ' its code had been typed.
    Private Sub fCadOcorr_Selecao(ByVal oOcor As o77Ocorrencia) Handles fCadOcorr.Selecao
        lblCodOA.Text = CStr(oOcor.Codigo)
        lblCodOA_KeyPress(13)
    End Sub

End Class
