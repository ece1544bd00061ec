' Splits a day's overtime between a daily allowance and an excess, shows an occurrence for
' editing, recalculates a day's punches and opens the form or its jornadas window.
' sGeraCHDiaria_Dig queries CPA_OCORRENCIA_PONTO for the person in oPessoa, the competência typed
' in txCompetencia and the day in oDia, then writes and removes occurrences through
' o77CartaoPonto, and runs two more rounds for CustomID "CST0205". sReprocessa feeds the stored
' punches, the horário and the day type from the check boxes into oProcessor and copies its
' results into labels. Exibe fills and locks the competência and badge boxes before showing the
' form and calling cmdBusca_Click. The methods share form-level state such as oPessoa, oDia,
' oCPonto and oCadHor.
Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    Private Sub sGeraCHDiaria_Dig()
        On Error GoTo L1

        Dim oCart As New o77CartaoPonto
        Dim oOcor As New o77DiaOcorrencia
        Dim objRec As ADODB.Recordset
        Dim strSQL As String = ""
        Dim C1A As Short
        Dim HE2 As Short
        Dim HE2B As Short
        Dim HE2Excesso As Short
        Dim CHDia As Short
        Dim aux As Boolean

        ' The card object gets the class and connection before any GravaOcorrencia or
        ' RemoveOcorrencia call below.
        oCart.BDClasse = HSIS.BDClasse
        SetaConexao(oCart.BDConexao)

        oOcor.CodPessoa = oPessoa.CodPessoa
        oOcor.Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
        oOcor.Sindicato = oPessoa.CodSindicato
        oOcor.TpPessoa = oPessoa.TpPes

        ' Prefixing "0" makes an empty parameter read as 0, so with no limit configured the method
        ' returns before any query or write.
        If Val(0 & L_LIB.oRegParam.HorasLimiteCHDiaria) = 0 Then Exit Sub

        ' Only this person, competência and day index are read; ordering by CodOcorrencia puts a
        ' code 5 row before any code 35 row, which the aux test below relies on.
        strSQL = "Select codpessoa, indice, CodOcorrencia, ValorOcorrencia from CPA_OCORRENCIA_PONTO"
        strSQL &= " Where Competencia = " & CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
        strSQL = strSQL & " and (CodOcorrencia=4 or CodOcorrencia=5 or CodOcorrencia=8 or CodOcorrencia=12"
        If HSIS.CustomID = "CST0205" Then
            strSQL = strSQL & " or CodOcorrencia=21 or CodOcorrencia=35"
        End If
        strSQL = strSQL & ") and CodPessoa= " & oPessoa.CodPessoa
        strSQL = strSQL & " and indice = " & oDia.Indice

        strSQL = strSQL & " order by CodOcorrencia"

        'casos de viradas não podem ser descontadas em outros dias.
        objRec = HSIS.BDConexao.Execute(strSQL, , 0)
        C1A = 0
        HE2 = 0
        HE2B = 0
        HE2Excesso = 0
        CHDia = 0
        aux = False
        While Not objRec.EOF
            If objRec.Fields("CodOcorrencia").Value = 5 Then ' extra 60%
                aux = True
            End If
            ' And binds tighter than Or, so codes 4, 5 and 21 always add to C1A, while code 35
            ' adds only when a code 5 row was read earlier.
            If objRec.Fields("CodOcorrencia").Value = 4 Or _
                objRec.Fields("CodOcorrencia").Value = 5 Or _
                objRec.Fields("CodOcorrencia").Value = 21 Or _
                objRec.Fields("CodOcorrencia").Value = 35 And aux = True Then ' extra 100%
                C1A = C1A + objRec.Fields("ValorOcorrencia").Value
            Else
                If objRec.Fields("CodOcorrencia").Value = 8 Then ' extra noturno 60%
                    ' HE2 and HE2B are assigned, not summed, so with several rows of the same code
                    ' the last one read is kept.
                    HE2 = objRec.Fields("ValorOcorrencia").Value
                Else
                    If objRec.Fields("CodOcorrencia").Value = 12 Then
                        HE2B = objRec.Fields("ValorOcorrencia").Value
                    End If
                End If
            End If
            objRec.MoveNext()
        End While

        'verifica se existe alguma exceção
        oOcor.Indice = oDia.Indice
        ' Example: limit 120 and C1A 90 give an allowance of 30 minutes left for night overtime;
        ' C1A above the limit makes CHDia negative.
        CHDia = L_LIB.oRegParam.HorasLimiteCHDiaria - C1A
        ' HE2 that fits inside CHDia writes nothing and only shrinks the allowance that HE2B can
        ' use next.
        If HE2 > 0 And CHDia > 0 Then
            If HE2 > CHDia Then
                HE2Excesso = HE2 - CHDia
                HE2 = HE2 - HE2Excesso
                CHDia = 0
                'Registra as horas compensadas
                oOcor.ValorOcorrencia = HE2
                oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasTipoI
                oCart.GravaOcorrencia(oOcor, 0)
                If HE2Excesso > 0 Then
                    oOcor.ValorOcorrencia = HE2Excesso
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasTipoII
                    oCart.GravaOcorrencia(oOcor, 1)
                End If
            Else
                CHDia = CHDia - HE2
            End If
        End If
        If HE2B > 0 Then
            ' A CHDia of 0 or less means the allowance was used up, either by HE2 or by C1A. All
            ' of HE2B then goes to TipoII and the TipoI night record is removed. When HE2B fits
            ' inside CHDia nothing is written.
            If CHDia <= 0 Then
                oOcor.ValorOcorrencia = HE2B
                oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoII
                oCart.GravaOcorrencia(oOcor, 1)
                oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoI
                oCart.RemoveOcorrencia(oOcor)
            ElseIf HE2B > CHDia Then
                HE2Excesso = HE2B - CHDia
                HE2B = HE2B - HE2Excesso
                CHDia = 0
                'Registra as horas compensadas
                If HE2B > 0 Then
                    oOcor.ValorOcorrencia = HE2B
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoI
                    oCart.GravaOcorrencia(oOcor, 0)
                End If
                If HE2Excesso > 0 Then
                    oOcor.ValorOcorrencia = HE2Excesso
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crHorasExtrasNoturnaTipoII
                    oCart.GravaOcorrencia(oOcor, 1)
                End If

            End If
        End If

        '***************************************************************************
        'carrega as ocorrências do caso C trabalho folga compensado
        '***************************************************************************
        If HSIS.CustomID = "CST0205" Then
            ' The extra column "valor" is ValorOcorrencia times 1.14286; only code 28 rows add
            ' this scaled value to C1A, the others use the raw value.
            strSQL = "Select codpessoa, indice, CodOcorrencia, ValorOcorrencia, ValorOcorrencia * 1.14286 valor from CPA_OCORRENCIA_PONTO"
            strSQL &= " Where Competencia = " & CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
            strSQL = strSQL & " and (CodOcorrencia=27 or CodOcorrencia=28 or CodOcorrencia=42 or CodOcorrencia=45)"
            strSQL = strSQL & " and CodPessoa= " & oPessoa.CodPessoa
            strSQL = strSQL & " and indice = " & oDia.Indice
            strSQL = strSQL & " order by CodOcorrencia"
            ' The previous recordset is closed before the variable is reused for the new query.
            objRec.Close()
            objRec = HSIS.BDConexao.Execute(strSQL, , 0)
            C1A = 0
            Dim TFCD As Short = 0
            Dim TFCN As Short = 0
            HE2Excesso = 0
            CHDia = 0
            While Not objRec.EOF
                If objRec.Fields("CodOcorrencia").Value = 27 Or _
                    objRec.Fields("CodOcorrencia").Value = 28 Then 'TFC Diurno
                    If objRec.Fields("CodOcorrencia").Value = 28 Then
                        C1A = C1A + objRec.Fields("Valor").Value 'está negativo
                    Else
                        C1A = C1A + objRec.Fields("ValorOcorrencia").Value
                    End If
                Else
                    If objRec.Fields("CodOcorrencia").Value = 42 Then 'TFC Noturno
                        ' As in the first round, codes 42 and 45 are assigned, so the last row
                        ' read for each code is kept.
                        TFCD = objRec.Fields("ValorOcorrencia").Value
                    Else
                        If objRec.Fields("CodOcorrencia").Value = 45 Then 'compensado
                            TFCN = objRec.Fields("ValorOcorrencia").Value
                        End If
                    End If
                End If
                objRec.MoveNext()
            End While

            'verifica se existe alguma exceção
            oOcor.Indice = oDia.Indice
            ' Example: C1A 650 gives CHDia -50; C1A 560 leaves 40 for TFCD and TFCN.
            CHDia = 600 - C1A
            ' TFCD above the allowance is split into the Dia and DiaTipoII occurrences; otherwise
            ' it only reduces CHDia.
            If TFCD > 0 And CHDia > 0 Then
                If TFCD > CHDia Then
                    HE2Excesso = TFCD - CHDia
                    TFCD = TFCD - HE2Excesso
                    CHDia = 0
                    oOcor.ValorOcorrencia = TFCD
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoDia
                    oCart.GravaOcorrencia(oOcor, 0)
                    If HE2Excesso > 0 Then
                        oOcor.ValorOcorrencia = HE2Excesso
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoDiaTipoII
                        oCart.GravaOcorrencia(oOcor, 1)
                    End If
                Else
                    CHDia = CHDia - TFCD
                End If
            End If

            ' CHDia can only be negative here when C1A was above 600, because the TFCD branch
            ' leaves it at zero or above.
            If CHDia < 0 Then
                ' The Double result is rounded back into the Short; example: -70 - (-70 × 0.14286)
                ' = -59.9998, stored as -60.
                CHDia = CHDia - CHDia * 0.14286
                ' Existe saldo negativo proveniente do o dia trabalho folga compensado DIA 
                ' Registro: Limpar o valor diurno que veio A MAIS novamente do saldo negativo e passar para o quadro do TFC noturno
                strSQL = "UPDATE CPA_OCORRENCIA_PONTO SET ValorOcorrencia = ValorOcorrencia - " & VBLibrary.VB6Methods.Abs6(CHDia)
                strSQL = strSQL & " WHERE CodPessoa = " & oPessoa.CodPessoa
                strSQL &= " AND Competencia = " & CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
                strSQL = strSQL & " AND Indice = " & oDia.Indice
                strSQL = strSQL & " AND CodOcorrencia = 28"
                HSIS.BDConexao.Execute(strSQL)

                oOcor.ValorOcorrencia = VBLibrary.VB6Methods.Abs6(CHDia)
                oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoiteTipoII
                oCart.GravaOcorrencia(oOcor, 1)
            ElseIf TFCN > 0 Then

                ' With the allowance used up exactly, all of TFCN becomes NoiteTipoII and the
                ' plain Noite occurrence is removed.
                If CHDia = 0 Then
                    oOcor.ValorOcorrencia = TFCN
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoiteTipoII
                    oCart.GravaOcorrencia(oOcor, 0)
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoite
                    oCart.RemoveOcorrencia(oOcor)
                ElseIf TFCN > CHDia Then
                    HE2Excesso = TFCN - CHDia
                    TFCN = TFCN - HE2Excesso
                    CHDia = 0
                    If TFCN > 0 Then
                        oOcor.ValorOcorrencia = TFCN
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoite
                        oCart.GravaOcorrencia(oOcor, 0)
                    End If
                    If HE2Excesso > 0 Then
                        oOcor.ValorOcorrencia = HE2Excesso
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaCompensadoNoiteTipoII
                        oCart.GravaOcorrencia(oOcor, 1)
                    End If
                End If
            End If

            '***************************************************************************
            'carrega as ocorrências do caso C trabalho folga em feriado
            '***************************************************************************

            strSQL = "Select codpessoa, indice, CodOcorrencia, ValorOcorrencia, ValorOcorrencia * 1.14286 valor " & _
                    " from CPA_OCORRENCIA_PONTO"
            strSQL &= " Where Competencia = " & CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
            strSQL = strSQL & " and (CodOcorrencia=16 or CodOcorrencia=17 or CodOcorrencia=36 or CodOcorrencia=39)"
            strSQL = strSQL & " and CodPessoa= " & oPessoa.CodPessoa
            strSQL = strSQL & " and indice = " & oDia.Indice
            strSQL = strSQL & " order by CodOcorrencia"
            objRec.Close()
            objRec = HSIS.BDConexao.Execute(strSQL, , 0)
            C1A = 0
            Dim TFFD As Short = 0
            Dim TFFN As Short = 0
            HE2Excesso = 0
            CHDia = 0
            While Not objRec.EOF
                If objRec.Fields("CodOcorrencia").Value = 16 Or _
                    objRec.Fields("CodOcorrencia").Value = 17 Then 'TFF Diurno
                    If objRec.Fields("CodOcorrencia").Value = 17 Then
                        C1A = C1A + objRec.Fields("Valor").Value 'está negativo
                    Else
                        C1A = C1A + objRec.Fields("ValorOcorrencia").Value
                    End If
                Else
                    If objRec.Fields("CodOcorrencia").Value = 36 Then 'TFF noturno
                        TFFD = objRec.Fields("ValorOcorrencia").Value
                    Else
                        If objRec.Fields("CodOcorrencia").Value = 39 Then 'folgado
                            TFFN = objRec.Fields("ValorOcorrencia").Value
                        End If
                    End If
                End If
                objRec.MoveNext()
            End While

            'verifica se existe alguma exceção
            oOcor.Indice = oDia.Indice
            ' Example: C1A 400 leaves 80; C1A 500 gives -20, which goes through the
            ' negative-balance branch below.
            CHDia = 480 - C1A
            If TFFD > 0 And CHDia > 0 Then
                If TFFD > CHDia Then
                    HE2Excesso = TFFD - CHDia
                    TFFD = TFFD - HE2Excesso
                    CHDia = 0
                    oOcor.ValorOcorrencia = TFFD
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoDia
                    oCart.GravaOcorrencia(oOcor, 0)
                    If HE2Excesso > 0 Then
                        oOcor.ValorOcorrencia = HE2Excesso
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoDiaTipoII
                        oCart.GravaOcorrencia(oOcor, 1)
                    End If
                Else
                    CHDia = CHDia - TFFD
                End If
            End If

            If CHDia < 0 Then
                ' Example: -20 - (-20 × 0.14286) = -17.1428, stored as -17, which is taken off the
                ' code 17 row and written as FeriadoNoiteTipoII.
                CHDia = CHDia - CHDia * 0.14286
                'em caso de saldo negativo proveniente de dia trabalho folga feriado DIA
                ' Registro: Limpar o valor diurno que veio A MAIS novamente do saldo negativo e passar para o quadro do TFF noturno
                strSQL = "UPDATE CPA_OCORRENCIA_PONTO SET ValorOcorrencia = ValorOcorrencia - " & VBLibrary.VB6Methods.Abs6(CHDia)
                strSQL = strSQL & " WHERE CodPessoa = " & oPessoa.CodPessoa
                strSQL &= " AND Competencia = " & CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia))
                strSQL = strSQL & " AND Indice = " & oDia.Indice
                strSQL = strSQL & " AND CodOcorrencia = 17"
                HSIS.BDConexao.Execute(strSQL)

                oOcor.ValorOcorrencia = VBLibrary.VB6Methods.Abs6(CHDia)
                oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoiteTipoII
                oCart.GravaOcorrencia(oOcor, 1)

            ElseIf TFFN > 0 Then

                ' Mirrors the TFCN case: all of TFFN goes to NoiteTipoII and the plain Noite
                ' record is removed.
                If CHDia = 0 Then
                    oOcor.ValorOcorrencia = TFFN
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoiteTipoII
                    oCart.GravaOcorrencia(oOcor, 0)
                    oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoite
                    oCart.RemoveOcorrencia(oOcor)
                ElseIf TFFN > CHDia Then
                    HE2Excesso = TFFN - CHDia
                    TFFN = TFFN - HE2Excesso
                    CHDia = 0
                    If TFFN > 0 Then
                        oOcor.ValorOcorrencia = TFFN
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoite
                        oCart.GravaOcorrencia(oOcor, 0)
                    End If
                    If HE2Excesso > 0 Then
                        oOcor.ValorOcorrencia = HE2Excesso
                        oOcor.CodOcorrencia = crEnumOcorrenciaPonto.crTrabalhoFolgaFeriadoNoiteTipoII
                        oCart.GravaOcorrencia(oOcor, 1)
                    End If
                End If
            End If
        End If

L0:
        ' objRec is reused by every query and earlier recordsets are closed before reuse, so this
        ' closes the last recordset opened. The error path also resumes here.
        If Not objRec Is Nothing AndAlso objRec.State = ADODB.ObjectStateEnum.adStateOpen Then objRec.Close()
        objRec = Nothing
        Exit Sub

L1:
        ' Any error shows its number and description and then resumes at L0, so the open recordset
        ' is still closed.
        VBLibrary.VB6Methods.MsgBox6(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' The competência and badge are set and locked before cmdBusca_Click runs.
    ''' </summary>
    Public Sub Exibe(ByVal Compet As Integer, ByVal Cracha As String)
        txCompetencia.Text = Compet
        txCracha.Text = Cracha
        txCompetencia.Enabled = False
        txCracha.Enabled = False
        MyBase.Show()
        cmdBusca_Click()
    End Sub

    ''' <summary>
    ''' Returns the Enabled state of the given mask box.
    ''' </summary>
    Private Function isHabilitado(ByRef pCampo As VBLibrary.VB6MaskEdBox) As Boolean
        isHabilitado = pCampo.Enabled
    End Function

    ''' <summary>
    ''' The jornada found is kept in the form field oH and handed to the jornadas form after it is
    ''' loaded.
    ''' </summary>
    Private Sub sExibeJornadas(ByVal pCodHorario As Object)
        oH = fBuscaJornada(pCodHorario)
        VBLibrary.VB6Methods.Load6(f77ImgCartaoJornadas)
        f77ImgCartaoJornadas.Exibe(oH)
    End Sub

    Private Sub sBuscaOcorrencia()
        On Error GoTo L1

        Dim oCol As Collection = New Collection
        Dim oOco As New o77DiaOcorrencia
        Dim oOcr As New o77Ocorrencia
        Dim strAux As String = ""

        ' For CST0027, FAD system parameter 5000 is read into strAux; a value starting with "S"
        ' after trimming and upper-casing skips the lookup entirely, before the cursor or fLoading
        ' are changed.
        If HSIS.CustomID = "CST0027" Then
            CR77Lib.oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.ConstrgeFAD_CadastradoraGEF, _
                                        HSIS.CodEmpresa, oPessoa.NroFilial, 5000, strAux)
            If Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Trim(UCase(strAux)), 1) = "S" Then
                Exit Sub
            End If
        End If


        ' 11 is the VB6 hourglass pointer; fLoading stays True during the load and is reset at L0,
        ' on the error path too.
        MousePointer = 11
        fLoading = True

        With oCPonto
            ' Only the first occurrence in the returned collection is shown; an empty collection
            ' leaves the edit frame as it was.
            oCol = .BuscaOcorrencias(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), IUP, Indice, lblCodO.Caption)
            If oCol.Count > 0 Then
                oOco = oCol.Item(1)
                frOcorrencia.Enabled = True
                frOcorrencia.Caption = "Edição"
                ' The stored value goes through ConvMin2Hora and is shown with two decimals; the
                ' abono box starts with the same text.
                txValorOcorr.Text = VBLibrary.VB6Methods.Format6(oCadHor.ConvMin2Hora(oOco.ValorOcorrencia), "#,##0.00", 0, 0)
                txValorAbono.Text = txValorOcorr.Text
                txJustifAtual.Text = oOco.Justificativa
                ' Cancel and delete are enabled and save is disabled until the user changes
                ' something.
                cmdCancelaOcor.Enabled = True
                cmdExcluiOcor.Enabled = True
                cmdSalvaOcor.Enabled = False
            End If
        End With
L0:
        fLoading = False
        MousePointer = 1
        Exit Sub

L1:
        CR77Lib.CR_s77ExibeMsg(Err, "Busca uma Ocorrência")
        Resume L0
        Resume
    End Sub

    ''' <summary>
    ''' Recalculates one day with oProcessor from the punches stored for pDia.Indice and shows the
    ''' daily load, the first two punch pairs and the cycle.
    ''' </summary>
    Private Sub sReprocessa(ByRef pDia As o77DiaPonto)
        On Error GoTo L1
        Dim oDiaRepro As New o77DiaPonto
        Dim oH As o77Horario
        Dim strHoras As String = ""
        Dim aux As Boolean

        MousePointer = 11
        ' The horário is looked up from oDia's CodHorario, while the punches come from the jornada
        ' at pDia.Indice.
        oH = oCadHor.BuscaHorario(HSIS.CodEmpresa, oDia.CodHorario)
        oDiaRepro = oCPonto.BuscaJornada(CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia), oPessoa.CodPessoa, pDia.Indice)
        ' The horário's daily load is replaced by the CHJornada held in DPP for this day, and that
        ' load is what the label shows.
        oH.CHDiaria = DPP(pDia.Indice).CHJornada

        lblDiaConsiderado.Caption = grGrid.Text
        strHoras = oCadHor.ConvInt2Hora(oH.CHDiaria, ":")
        ' A load of "00:00" is shown as "dia não útil".
        lblCH.Caption = If(strHoras = "00:00", "dia não útil", strHoras)

        With oProcessor
            .Competencia = CRLib80.CRBiblioteca.GetTextBoxValue(txCompetencia)
            .Pessoa = oPessoa
            .Horario = oH
            .Parametros = L_LIB.oRegParam

            .Data = pDia.Data

            ' The compensado box takes precedence over the útil box; with neither checked the day
            ' is processed as an extra day.
            If chkCompensado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                .TipoDia = crEnumTipoDiaPonto.crDiaCompensado
            Else
                If chkUtil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                    .TipoDia = crEnumTipoDiaPonto.crDiaNormal
                Else
                    .TipoDia = crEnumTipoDiaPonto.crDiaExtra
                End If
            End If

            .T1E = oCadHor.ConvHora2Inteiro(oDiaRepro.T1Entrada)
            .T1S = oCadHor.ConvHora2Inteiro(oDiaRepro.T1Saida)
            .T2E = oCadHor.ConvHora2Inteiro(oDiaRepro.T2Entrada)
            .T2S = oCadHor.ConvHora2Inteiro(oDiaRepro.T2Saida)
            ' The processor's third pair is taken from the TE fields of the jornada, and the
            ' fourth to sixth pairs from T4 to T6.
            .T3E = oCadHor.ConvHora2Inteiro(oDiaRepro.TEEntrada)
            .T3S = oCadHor.ConvHora2Inteiro(oDiaRepro.TESaida)
            .T4E = oCadHor.ConvHora2Inteiro(oDiaRepro.T4Entrada)
            .T4S = oCadHor.ConvHora2Inteiro(oDiaRepro.T4Saida)
            .T5E = oCadHor.ConvHora2Inteiro(oDiaRepro.T5Entrada)
            .T5S = oCadHor.ConvHora2Inteiro(oDiaRepro.T5Saida)
            .T6E = oCadHor.ConvHora2Inteiro(oDiaRepro.T6Entrada)
            .T6S = oCadHor.ConvHora2Inteiro(oDiaRepro.T6Saida)
            .InterPreAssinalado = oH.IntervPreAssinalado
            ' Union parameters for the person's sindicato are loaded before CalculaNOVO runs.
            L_LIB.CR_f77GetParamPontoSind(oPessoa.CodSindicato)
            aux = oDiaPonte.BuscaDiaPonte(oPessoa.CodPessoa, pDia.Data, 0)
            .Sindicato = pDia.Sindicato
            ' The weekday is counted with Sunday as the first day, and the dia ponte result from
            ' BuscaDiaPonte is passed as the last argument.
            .CalculaNOVO(pDia.Indice, pDia.Ciclo, VBLibrary.VB6Support.Weekday6(CDate(pDia.Data), vbSunday), aux)


            ' A punch of "00:00" from the processor is shown as "sem marcação".
            lblH1.Caption = If(.hT1E = "00:00", "sem marcação", .hT1E)
            lblH2.Caption = If(.hT1S = "00:00", "sem marcação", .hT1S)
            lblH3.Caption = If(.hT2E = "00:00", "sem marcação", .hT2E)
            lblH4.Caption = If(.hT2S = "00:00", "sem marcação", .hT2S)
            ' The phase and cycle labels are shown only when the day has a cycle above zero.
            lblFase.Visible = (pDia.Ciclo > 0)
            lblCiclo.Visible = (pDia.Ciclo > 0)
            lblCiclo.Caption = pDia.Ciclo
        End With
L0:
        MousePointer = 1
        Exit Sub
L1:
        ' Errors show a message and resume at L0, which puts the normal cursor back.
        CR77Lib.CR_s77ExibeMsg(Err, "Carga do Cartão")
        Resume L0
    End Sub

End Class
