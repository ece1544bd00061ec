' A report form that turns a competence range, chosen via the first and last masked fields, plus
' optional person, lotação, cargo and collaborator filters into a frequency-sheet report.
' Form_Load and the two checkbox handlers fill the lotação and cargo lists, CRMATR1_Resposta
' stores the chosen person in lCodPessoa, and SSTab_Click fills the collaborator list when tab 2
' is shown. The toolbar's IMPRIME button runs sImprime. sImprime first writes one row per day per
' person into CPA_REL_FICHAFREQ, coloured by fBuscaRGB. It then stamps occurrence codes onto those
' rows and hands the table to the report manager, filtered by this workstation's NroEstacao.
Partial Friend Class F77RelFreq
  Inherits VBLibrary.VB6Form

  ''' <summary>
  ''' Person picked in the matrícula selector; 0 means no single person, and every query and the
  ''' report selection formula then skip the CodPessoa condition.
  ''' </summary>
  Private lCodPessoa As Integer
  Private oCadAus As New o77CadAusencia
  Private sUsrPrivInd As String = ""

  ''' <summary>
  ''' Each object gets its connection in Form_Load; oLot and oCargo are reused by
  ''' chkDesabilitadas_Click and Check1_Click to rebuild their lists.
  ''' </summary>
  Private oCPonto As New o77CartaoPonto
  Private oLot As New o76Lotacao
  Private oCargo As New o76CadCargos
  Private Sub Check1_Click() Handles Check1.Click

    'Alimenta as Caixas de Cargos
    With oCargo
      CR77LibLogin.SetaConexao(.BD)
      .TipoBanco = CR77LibLogin.HSIS.BDClasse
      .CodEmpresa = CR77Lib.P_EmpCargo
      .TotalSet = True
      .OrdemSet = 1
      ' Checked sends Habilitado 0 and unchecked sends 1; Form_Load starts the list with 0.
      .Habilitado = If(Check1.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
      .MontaSet()
      LstCargo.Clear()
      ' MontaSet opens the set and LeProximo advances it; the loop ends as soon as Retorno is
      ' anything other than 0, so an empty set leaves the list cleared.
      Do While oCargo.Retorno = 0
        ' The code is padded and cut to exactly 8 characters so that sImprime and SSTab_Click can
        ' read it back with Left(...,8) and Trim, e.g. code "12" gives "12       - " plus the
        ' name.
        LstCargo.AddItem(Strings.Left(.CodCargo + Space(8), 8) & " - " & .Denominacao, -1)
        .LeProximo()
      Loop
    End With

  End Sub
  Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
    'Alimenta as Caixas de Lotacao
    With oLot
      .CodEmpresa = CR77Lib.P_EmpLotac
      .TotalSet = True
      ' Checked sends LotAtiva 0, unchecked sends 1, which is the value Form_Load uses.
      .LotAtiva = If(chkDesabilitadas.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked, 0, 1)
      .MontaSet(crEnumLotSelectSet.cr0Lotacao)
      lstLotacao.Clear()
      Do While oLot.Retorno = 0
        ' The lotação code is padded and cut to 17 characters; the filter builders read it back
        ' with Left(...,17) and Trim.
        lstLotacao.AddItem(Strings.Left(.CodLotacao + Space(17), 17) & " - " & .Denominacao, -1)
        .LeProximo(crEnumLotSelectSet.cr0Lotacao)
      Loop
    End With

  End Sub
  Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
    Dim I As Short
    ' The list is hidden while each item is toggled so it is not redrawn once per item; the Short
    ' index limits it to 32767 items.
    lstLotacao.Visible = False
    For I = 0 To lstLotacao.ListCount - 1
      lstLotacao.Selected(I) = False
    Next
    Me.lstLotacao.Visible = True

  End Sub
  Private Sub cmdMarca_Click() Handles cmdMarca.Click
    Dim I As Short

    ' Selecting every item is treated by sImprime and SSTab_Click like selecting none: no lotação
    ' condition is added to the query.
    Me.lstLotacao.Visible = False
    For I = 0 To lstLotacao.ListCount - 1
      Me.lstLotacao.Selected(I) = True
    Next
    Me.lstLotacao.Visible = True

  End Sub
  Private Sub Command1_Click() Handles Command1.Click
    Dim I As Short

    ' Marks every cargo; as with lotação, an all-selected list adds no cargo filter.
    LstCargo.Visible = False
    For I = 0 To LstCargo.ListCount - 1
      LstCargo.Selected(I) = True
    Next
    LstCargo.Visible = True

  End Sub
  Private Sub Command2_Click() Handles Command2.Click
    Dim I As Short

    LstCargo.Visible = False
    For I = 0 To LstCargo.ListCount - 1
      LstCargo.Selected(I) = False
    Next
    LstCargo.Visible = True


  End Sub
  Private Sub Command3_Click() Handles Command3.Click
    Dim I As Short

    ' Marks every collaborator loaded by SSTab_Click; all selected means no CodPessoa IN filter in
    ' sImprime.
    Me.lstColab.Visible = False
    For I = 0 To lstColab.ListCount - 1
      Me.lstColab.Selected(I) = True
    Next
    Me.lstColab.Visible = True

  End Sub
  Private Sub Command4_Click() Handles Command4.Click
    Dim I As Short

    Me.lstColab.Visible = False
    For I = 0 To lstColab.ListCount - 1
      Me.lstColab.Selected(I) = False
    Next
    Me.lstColab.Visible = True

  End Sub
  Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

    Dim ret As Short
    ' The result of CR_ExibeErros is not used; the error is only shown with style 16 and the
    ' selector's caption.
    ret = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

  End Sub
  Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

    On Error GoTo ErrorHandler
    ' A failed or cancelled selection resets lCodPessoa to 0, so the report again covers everyone
    ' the other filters allow.
    If Status Then
      lCodPessoa = CRMATR1.CR_oCodPessoa
    Else
      lCodPessoa = 0
    End If
    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

Fim:
    Exit Sub
ErrorHandler:
    ' A reply of 5 from CR_TrataErros resumes at the statement after the failure; any other reply
    ' leaves through Fim.
    If CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: CRMATR1_Resposta") = 5 Then Resume Next
    Resume Fim

  End Sub
  Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

    ' Button.Key is late bound; errors here are ignored, and any key other than SAI or IMPRIME
    ' does nothing.
    On Error Resume Next

    Select Case Button.Key
      Case "SAI"
        VBLibrary.VB6Methods.Unload6(Me)
      Case "IMPRIME"
        Call sImprime()
    End Select

  End Sub
  Private Sub Form_Load() Handles MyBase.Load

    CR77Lib.setaHelpContextID(Me)
    Me.Icon = CR77LibView.FMDI.Icon
    CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
    CRTBAR1.CR_SetBarra("0000001")
    ' Privilege string read at load; no other shown code reads it.
    sUsrPrivInd = L_LIB.A_Priv.RELAUSEN

    Me.Top = 50
    Me.Left = 50

    ' Option 1 is the default break; sImprime sends the index of the checked option to the report
    ' as the OptQbr formula.
    optQbr(1).Value = True
    SSTab.Tab = 0

    With oCPonto
      .BDClasse = CR77LibLogin.HSIS.BDClasse
      CR77LibLogin.SetaConexao(.BDConexao)
    End With
    ' The matrícula selector is limited to active employees before CR_fStartMATRIC starts it.
    With CRLibMatric.MATRIC
      .Candidato = 0
      .Cadastro = CRSelMat80.crEnumTipoCadastro.crTodosRegistros
      .Pessoa = CRSelMat80.crEnumTipoPessoa.crFuncionario
      .Situacao = CRSelMat80.crEnumUltimaSituacao.crSomenteAtivos
      .PermiteSelecao = True
    End With
    'Alimenta as Caixas de Lotacao
    With oLot
      CR77LibLogin.SetaConexao(.BD)
      .BDClasse = CR77LibLogin.HSIS.BDClasse
      .CodEmpresa = CR77Lib.P_EmpLotac
      .TotalSet = True
      ' LotAtiva 1 matches an unchecked chkDesabilitadas, the state its handler maps to 1.
      .LotAtiva = 1
      .MontaSet(crEnumLotSelectSet.cr0Lotacao)
      lstLotacao.Clear()
      Do While oLot.Retorno = 0
        lstLotacao.AddItem(Strings.Left(.CodLotacao + Space(17), 17) & " - " & .Denominacao, -1)
        .LeProximo(crEnumLotSelectSet.cr0Lotacao)
      Loop
    End With

    'Alimenta as Caixas de Cargos
    With oCargo
      CR77LibLogin.SetaConexao(.BD)
      .TipoBanco = CR77LibLogin.HSIS.BDClasse
      .CodEmpresa = CR77Lib.P_EmpCargo
      .TotalSet = True
      .OrdemSet = 1
      ' Habilitado 0 is the value Check1_Click sends when Check1 is checked.
      .Habilitado = 0
      .MontaSet()
      LstCargo.Clear()
      Do While oCargo.Retorno = 0
        LstCargo.AddItem(Strings.Left(.CodCargo + Space(8), 8) & " - " & .Denominacao, -1)
        .LeProximo()
      Loop
    End With

    ' If the selector cannot start, the form is unloaded; the statements after this If still run.
    If Not CRLibMatric.CR_fStartMATRIC(Me.CRMATR1) Then
      VBLibrary.VB6Methods.Unload6(Me)
    End If

    With oCadAus
      CR77LibLogin.SetaConexao(.BDConexao)
      .BDClasse = CR77LibLogin.HSIS.BDClasse
    End With

  End Sub
  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    On Error Resume Next

  End Sub
  Private Sub mskCompet_Change()

  End Sub
  ''' <summary>
  ''' Validates the range, counts matching occurrences, rebuilds this station's rows in
  ''' CPA_REL_FICHAFREQ in two phases, then prints; every exit, including errors, passes through Fim
  ''' so the progress window and cursor are reset.
  ''' </summary>
  Private Sub sImprime()

    On Error GoTo ErrorHandler

    Dim oRel As CRRelMgr80.CRGerenciadorRelatorios
    Dim ret As Short
    Dim sSQLCmd As String = ""
    Dim sSQLOco As String = ""
    Dim rsQRY As ADODB.Recordset
    Dim oPer As New o77Periodo
    Dim sUpdOcorr As String = ""


    Dim iCodPessoa As Integer = 0
    Dim iCompetencia As Integer = 0
    Dim iIndice As Short = 0
    Dim sData As String = ""
    Dim sLotacao As String = ""

    Dim iCor_R As Short
    Dim iCor_G As Short
    Dim iCor_B As Short

    Dim vDataIni As Object = Nothing
    Dim vDataFim As Object = Nothing
    Dim iDiasNoPeriodo As Short
    Dim iCont As Short
    Dim iCount As Integer, iPercentual As Single, iConta As Integer
    Dim I, J As Short
    'Verificando se o Periodo foi informado
    'verificando se o periodo e valido
    If CR77Lib.oLib.CR_fValidaCompetencia(mskCompetenciaIni.FormattedText) = CRLib80.crEnumValCompetencia.CR_CompInvalida Then
      ret = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
      mskCompetenciaIni.SetFocus()
      GoTo Fim
    ElseIf CR77Lib.oLib.CR_fValidaCompetencia(mskCompetenciaFim.FormattedText) = CRLib80.crEnumValCompetencia.CR_CompInvalida Then
      ret = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
      mskCompetenciaFim.SetFocus()
      GoTo Fim
    End If

    ' Competences are compared as text; for equal-length YYYYMM values such as 202312 and 202401
    ' text order equals date order.
    If mskCompetenciaIni.Text > mskCompetenciaFim.Text Then
      VBLibrary.VB6Methods.MsgBox6("Competência Inicial não pode ser maior que a Final.", MsgBoxStyle.Information, "AVISO")
      GoTo Fim
    End If

    VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

    ' The count query repeats every condition of the main query below; its total both stops an
    ' empty run and scales the progress bar, so the two must stay in step.
    sSQLOco = "select count(*) as total from CPA_OCORRENCIA_PONTO, PESSOA_FUNC, PESSOA_FIS_FUNC "
    sSQLOco = sSQLOco & " Where CodPessoa = pfuCodPessoa"
    sSQLOco = sSQLOco & " and CodPessoa = pffCodPessoa"
    ' The competence text is inserted unquoted, as a number.
    sSQLOco = sSQLOco & " and competencia>=" & mskCompetenciaIni.Text
    sSQLOco = sSQLOco & " and competencia<=" & mskCompetenciaFim.Text
    sSQLOco = sSQLOco & " and (CodOcorrencia in (1,2,6,22,23) or CodOcorrencia>=50)"
    If lCodPessoa <> 0 Then
      sSQLOco = sSQLOco & " and CodPessoa = " & lCodPessoa
    End If

    sLotacao = ""
    ' A filter is added only when some but not all items are selected, e.g. 2 of 5 lotações gives
    ' IN ('A','B'); none or all selected leaves lotação unfiltered.
    If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
      For I = 0 To lstLotacao.ListCount - 1
        If lstLotacao.Selected(I) Then
          ' Embedded quotes are doubled so a code containing ' stays inside its SQL literal.
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Left(lstLotacao.List(I), 17)), "'", "''") & "',"
        End If
      Next
      ' Drops the trailing comma left by the loop; the SelCount check guarantees at least one
      ' entry.
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQLOco = sSQLOco & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sLotacao & ")"
    End If

    sLotacao = ""
    If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
      For I = 0 To LstCargo.ListCount - 1
        If LstCargo.Selected(I) Then
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Left(LstCargo.List(I), 8)), "'", "''") & "',"
        End If
      Next
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQLOco = sSQLOco & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sLotacao & ")"
    End If


    sLotacao = ""
    If lstColab.SelCount > 0 And lstColab.ListCount <> lstColab.SelCount Then
      For I = 0 To lstColab.ListCount - 1
        If lstColab.Selected(I) Then
          ' Collaborator items end with CodPessoa (see SSTab_Click), so the last 8 characters
          ' trimmed give the id, e.g. "...name    1234" gives "1234"; ids longer than 8 digits
          ' would be cut.
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Right(lstColab.List(I), 8)), "'", "''") & "',"
        End If
      Next
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQLOco = sSQLOco & " AND CPA_OCORRENCIA_PONTO.CodPessoa IN (" & sLotacao & ")"
    End If

    rsQRY = CR77LibLogin.HSIS.BDConexao.Execute(sSQLOco, , 0)

    ' No rows or a zero total goes straight to Fim: nothing is deleted, written or printed.
    If rsQRY.EOF Then GoTo Fim
    iCount = rsQRY.Fields("Total").Value
    If iCount = 0 Then
      GoTo Fim
    End If

    ' Same filters as the count; the ordering by CodPessoa, Competencia, indice, CodOcorrencia is
    ' what both phases below rely on to detect key changes.
    sSQLOco = "select CPA_OCORRENCIA_PONTO.* from CPA_OCORRENCIA_PONTO, PESSOA_FUNC, PESSOA_FIS_FUNC "
    sSQLOco = sSQLOco & " Where CodPessoa = pfuCodPessoa"
    sSQLOco = sSQLOco & " and CodPessoa = pffCodPessoa"
    sSQLOco = sSQLOco & " and competencia>=" & mskCompetenciaIni.Text
    sSQLOco = sSQLOco & " and competencia<=" & mskCompetenciaFim.Text
    sSQLOco = sSQLOco & " and (CodOcorrencia in (1,2,6,22,23) or CodOcorrencia>=50)"
    If lCodPessoa <> 0 Then
      sSQLOco = sSQLOco & " and CodPessoa = " & lCodPessoa
    End If

    sLotacao = ""
    If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
      For I = 0 To lstLotacao.ListCount - 1
        If lstLotacao.Selected(I) Then
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Left(lstLotacao.List(I), 17)), "'", "''") & "',"
        End If
      Next
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQLOco = sSQLOco & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sLotacao & ")"
    End If

    sLotacao = ""
    If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
      For I = 0 To LstCargo.ListCount - 1
        If LstCargo.Selected(I) Then
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Left(LstCargo.List(I), 8)), "'", "''") & "',"
        End If
      Next
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQLOco = sSQLOco & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sLotacao & ")"
    End If


    sLotacao = ""
    If lstColab.SelCount > 0 And lstColab.ListCount <> lstColab.SelCount Then
      For I = 0 To lstColab.ListCount - 1
        If lstColab.Selected(I) Then
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Right(lstColab.List(I), 8)), "'", "''") & "',"
        End If
      Next
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQLOco = sSQLOco & " AND CPA_OCORRENCIA_PONTO.CodPessoa IN (" & sLotacao & ")"
    End If


    sSQLOco = sSQLOco & " order by CodPessoa,Competencia,indice,CodOcorrencia"

    ' Old rows for this NroEstacao are deleted next, before any insert, so only this station's
    ' previous run is removed.
    rsQRY = CR77LibLogin.HSIS.BDConexao.Execute(sSQLOco, , 0)


    'Inserindo os dados na tabela temporaria
    CR77LibLogin.HSIS.BDConexao.Execute("delete from CPA_REL_FICHAFREQ where nroestacao=" & CR77LibLogin.HSIS.NroEstacao, , -1)

    sSQLCmd = ""
    sUpdOcorr = ""
    iCodPessoa = 0
    iCompetencia = 0
    iIndice = 0

    ' oPer turns a competence and the closing day into a period; the start comes from the first
    ' competence and the end from the last.
    oPer.Monta(mskCompetenciaIni.Text, L_LIB.oRegParam.DiaFechamPonto)
    vDataIni = oPer.DataInicio
    oPer.Monta(mskCompetenciaFim.Text, L_LIB.oRegParam.DiaFechamPonto)
    vDataFim = oPer.DataTermino

    ' Both ends are included by looping to iDiasNoPeriodo + 1, e.g. 21 Jan to 20 Feb gives
    ' DateDiff 30 and 31 rows per person.
    iDiasNoPeriodo = VBLibrary.VB6VariantMethods.DateDiff6("d", vDataIni, vDataFim, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

    ' Start as white; fBuscaRGB overwrites them by reference for every day, and phase 2 writes
    ' whatever values they hold after the last call of phase 1.
    iCor_R = 255
    iCor_G = 255
    iCor_B = 255

    'controle de progresso
    iPercentual = 100 / iCount
    ' iPercentual, set just above as 100/iCount, makes each row one step, e.g. 400 rows advance
    ' 0.25% each.
    iConta = 0
    With CR77Lib.oProgresso
      .CR_iPermiteInterromper = False
      .CR_iTituloJanela = "Gerando Informações"
      .CR_iTituloProcesso = "Ficha de Frequência"
    End With
    ' Phase 1 writes one full run of days per distinct person; later rows of the same person skip
    ' the block because iCodPessoa already matches.
    Do While Not rsQRY.EOF

      iConta += 1
      CR77Lib.oProgresso.CR_SetProgresso("Fase 1/2", iConta * iPercentual)

      ' Relies on the ordering by CodPessoa; unsorted rows would write the same person's days more
      ' than once.
      If iCodPessoa <> rsQRY.Fields("CodPessoa").Value Then
        sData = vDataIni
        iIndice = 0
        ' Each person restarts at the first competence and the first day of its period.
        iCompetencia = mskCompetenciaIni.Text
        sSQLCmd = ""

        iCont = 0
        ' iIndice numbers the days inside the current competence, starting at 1.
        For J = 1 To iDiasNoPeriodo + 1
          iIndice += 1
          'Buscando o codigo de tipo de ocorrencia para o dia e colocando na correta para impressao
          fBuscaRGB(rsQRY.Fields("CodPessoa").Value, sData, iCor_R, iCor_G, iCor_B)
          ' Columns in order: station, person, competence, day index, date, occurrence code 0,
          ' then the red, green and blue values.
          sSQLCmd = sSQLCmd & "insert into CPA_REL_FICHAFREQ values (" & CR77LibLogin.HSIS.NroEstacao & ","
          sSQLCmd = sSQLCmd & rsQRY.Fields("CodPessoa").Value & ","
          sSQLCmd = sSQLCmd & iCompetencia & ","
          sSQLCmd = sSQLCmd & iIndice & ","
          ' The 0 after the date is the occurrence code that phase 2 overwrites on days with an
          ' occurrence.
          sSQLCmd = sSQLCmd & CR77Lib.oLib.CR_FormatData(sData, CR77LibLogin.HSIS.BDClasse) & ",0,"
          sSQLCmd = sSQLCmd & iCor_R & "," & iCor_G & "," & iCor_B & "); "

          sData = VBLibrary.VB6VariantMethods.DateAdd6("d", 1, sData)

          ' The day after the closing day opens the next competence, e.g. closing day 20 and
          ' competence 202412: reaching day 21 builds 01/12/2024, adds a month and gives 202501,
          ' with the index back to 0.
          If DateAndTime.Day(CDate(sData)) = L_LIB.oRegParam.DiaFechamPonto + 1 Then
            iCompetencia = VBLibrary.VB6Methods.Format6(VBLibrary.VB6VariantMethods.DateAdd6("m", 1, VBLibrary.VB6Methods.CDate6("01/" & Strings.Right(iCompetencia, 2) & "/" & Strings.Left(iCompetencia, 4))), "YYYYMM", 0, 0)
            iIndice = 0
          End If
          iCont += 1


          ' Each insert ends in "; ", so every 200 of them are sent together, in one Begin ... End
          ' block on Oracle (BDClasse 1).
          If iCont = 200 Then
            CR77LibLogin.HSIS.BDConexao.Execute(IIf(CR77LibLogin.HSIS.BDClasse = 1, "Begin " & sSQLCmd & " End;", sSQLCmd), , -1)
            ' Counter and buffer restart after each sent batch of 200.
            iCont = 0
            sSQLCmd = ""
          End If
        Next
        ' Remembered after the days are written so further rows of this person are skipped.
        iCodPessoa = rsQRY.Fields("CodPessoa").Value


        ' Sends the remainder of fewer than 200 inserts left after the loop.
        If sSQLCmd <> "" Then
          CR77LibLogin.HSIS.BDConexao.Execute(IIf(CR77LibLogin.HSIS.BDClasse = 1, "Begin " & sSQLCmd & " End;", sSQLCmd), , -1)
        End If

      End If

      rsQRY.MoveNext()
    Loop
    rsQRY.Close()
    sSQLCmd = ""
    sUpdOcorr = ""
    iCodPessoa = 0
    iCompetencia = 0
    iIndice = 0
    iConta = 0

    'atualizando os dados da tabela temporaria referente a ocorrencia
    rsQRY = CR77LibLogin.HSIS.BDConexao.Execute(sSQLOco, , 0)
    ' Phase 2 walks the same ordered rows again; a change of person, competence or day index marks
    ' a new key.
    Do While Not rsQRY.EOF
      If iCodPessoa <> rsQRY.Fields("CodPessoa").Value Or iCompetencia <> rsQRY.Fields("Competencia").Value Or iIndice <> rsQRY.Fields("Indice").Value Then
        ' Progress here counts keys, not rows, so it stays below 100% when a key has several
        ' occurrences.
        iConta += 1
        CR77Lib.oProgresso.CR_SetProgresso("Fase 2/2", iConta * iPercentual)

        ' An update built for one key is appended and run only when a row with a new key arrives.
        ' The last one pending is run after the loop. Further rows of the same key keep the
        ' update of its first row, the lowest CodOcorrencia.
        sSQLCmd = sSQLCmd & sUpdOcorr

        iCodPessoa = rsQRY.Fields("CodPessoa").Value
        iCompetencia = rsQRY.Fields("Competencia").Value
        iIndice = rsQRY.Fields("Indice").Value

        ' Only the first row of each key builds an update, so its CodOcorrencia is the lowest for
        ' that day.
        sUpdOcorr = "Update CPA_REL_FICHAFREQ set CodOcorrencia = " & rsQRY.Fields("CodOcorrencia").Value
        sUpdOcorr = sUpdOcorr & ",CorR =" & iCor_R
        sUpdOcorr = sUpdOcorr & ",CorG =" & iCor_G
        sUpdOcorr = sUpdOcorr & ",CorB =" & iCor_B
        sUpdOcorr = sUpdOcorr & " where NroEstacao = " & CR77LibLogin.HSIS.NroEstacao
        sUpdOcorr = sUpdOcorr & " and CodPessoa = " & iCodPessoa
        sUpdOcorr = sUpdOcorr & " and Competencia = " & iCompetencia
        sUpdOcorr = sUpdOcorr & " and Indice = " & iIndice
      End If
      iCodPessoa = rsQRY.Fields("CodPessoa").Value
      iCompetencia = rsQRY.Fields("Competencia").Value
      iIndice = rsQRY.Fields("Indice").Value

      If sSQLCmd <> "" Then
        CR77LibLogin.HSIS.BDConexao.Execute(sSQLCmd, , -1)
        sSQLCmd = ""
      End If
      rsQRY.MoveNext()
    Loop
    If sUpdOcorr <> "" Then
      CR77LibLogin.HSIS.BDConexao.Execute(sUpdOcorr, , -1)
    End If

    ' Report selection formula in the report manager's {Table.Field} syntax, limited to this
    ' station's rows.
    sSQLCmd = "{CPA_REL_FICHAFREQ.NroEstacao} = " & CR77LibLogin.HSIS.NroEstacao
    If lCodPessoa > 0 Then
      sSQLCmd = sSQLCmd & " AND "
      sSQLCmd = sSQLCmd & "{CPA_REL_FICHAFREQ.CodPessoa} = " & lCodPessoa
    End If

    ' Appends whatever restriction text CR_GetSqlRelRestricao returns for the company's filial and
    ' lotação fields.
    sSQLCmd = sSQLCmd & CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.MTENROFILIAL}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)

    'instancia o objeto do relatório
    oRel = New CRRelMgr80.CRGerenciadorRelatorios

    'Aplica os padrões para o relatório
    CR77LibRelats.CR_s77SetRPreviewDim(oRel, "Relatório Ficha de Frequência")

    ' Logs the report on with the stored data source, user and password.
    oRel.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
    oRel.SelectionFormula = sSQLCmd
    Dim iCont_ As Short
    ' Finds the checked break option; if none is checked iCont_ stays 0.
    For J = 0 To optQbr.Count - 1
      If optQbr(J).Value Then
        iCont_ = J
        Exit For
      End If
    Next J

    oRel.SetFormula("OptQbr = " & iCont_, 0)
    oRel.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("ptoFichaFreq.rpt", True, 0)
    ' Action(1) returning False shows the report manager's own error code and message.
    If Not oRel.Action(1) Then
      ret = CR77Lib.oErr.CR_ExibeErros(oRel.CodErro, oRel.MsgErro, 16, "Impressão", 0)
    End If


' Reached on success, after validation stops, on an empty result and after errors.
Fim:
    CR77Lib.oProgresso.CR_Termina()
    VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

    Exit Sub

ErrorHandler:
    ret = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sImprime", 0)
    ' A reply of 5 resumes at the statement after the error; any other reply ends through Fim.
    If ret = 5 Then Resume Next
    Resume Fim

  End Sub
  ''' <summary>
  ''' Returns its result through the ByRef r, G and b: the colour of the day type that the person's
  ''' horário group calendar gives for dia.
  ''' </summary>
  Public Function fBuscaRGB(ByVal codPes As Integer, ByVal dia As String, ByRef r As Short, ByRef G As Short, ByRef b As Short) As Object

    Dim rsQRY As ADODB.Recordset
    Dim sHorario As String
    Dim sCodigoGrupo As String
    Dim sSQLCmd As String
    Dim iTipo As Short
    Dim cod

    ' The person's horário code leads to its group, and the calendar row is looked up by group and
    ' date.
    sHorario = CR77Lib.oModObj.CR_f76GetCodHorario(codPes)
    sCodigoGrupo = CR77Lib.oModObj.CR_f76GetCodGrupoHorario(CR77Lib.P_EmpHorar, sHorario)

    sSQLCmd = "select TipoOcorrencia from RGL_HORARIO_CALENDARIO"
    sSQLCmd = sSQLCmd & " where CodEmpresa='000'"
    sSQLCmd = sSQLCmd & " and CodGrupo='" & Replace(sCodigoGrupo, "'", "''") & "'"
    sSQLCmd = sSQLCmd & " and Dia=" & CR77Lib.oLib.CR_FormatData(dia, CR77LibLogin.HSIS.BDClasse)
    rsQRY = CR77LibLogin.HSIS.BDConexao.Execute(sSQLCmd, , 0)
    If Not rsQRY.EOF Then
      iTipo = rsQRY.Fields("TipoOcorrencia").Value
      ' Calendar types 1 and 2 become colour types 0 and 1; 3 and any other value are kept; a date
      ' with no calendar row uses colour type 2.
      Select Case iTipo
        Case 1
          iTipo = 0
        Case 2
          iTipo = 1
        Case 3
          iTipo = 3
      End Select
      rsQRY.Close()
    Else
      iTipo = 2
    End If

    sSQLCmd = "select CodigoDaCor  from RGL_CALENDARIO_CORES"
    sSQLCmd = sSQLCmd & " where TipoDaCor = " & iTipo
    rsQRY = CR77LibLogin.HSIS.BDConexao.Execute(sSQLCmd, , 0)
    If Not rsQRY.EOF Then
      ' The colour integer is padded to six hex digits with the low byte as red, e.g. 255 gives
      ' "0000FF" and r=255, G=0, b=0.
      cod = Strings.Right("000000" & Hex(rsQRY.Fields("CodigoDaCor").Value), 6)
      r = Val("&H" & Strings.Right(cod, 2))
      G = Val("&H" & Mid(cod, 3, 2))
      b = Val("&H" & Strings.Left(cod, 2))
    Else
      ' With no colour row for the type the day is painted white.
      r = 255
      G = 255
      b = 255
    End If


  End Function
  Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click

    Dim I As Object
    Dim sSQL As String = ""
    Dim sLotacao As String = ""
    Dim obj As New o77PessoaPto
    Dim rs As ADODB.Recordset


    ' Only tab 2 triggers the load, and each visit to it rebuilds the list, dropping earlier
    ' collaborator selections.
    If SSTab.Tab <> 2 Then Exit Sub

    ' Cleared before validation, so an invalid range leaves the collaborator list empty.
    lstColab.Clear()
    If CR77Lib.oLib.CR_fValidaCompetencia(mskCompetenciaIni.FormattedText) = CRLib80.crEnumValCompetencia.CR_CompInvalida Then
      Call CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
      mskCompetenciaIni.SetFocus()
      Exit Sub
    ElseIf CR77Lib.oLib.CR_fValidaCompetencia(mskCompetenciaFim.FormattedText) = CRLib80.crEnumValCompetencia.CR_CompInvalida Then
      Call CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
      mskCompetenciaFim.SetFocus()
      Exit Sub
    End If
    If mskCompetenciaIni.Text > mskCompetenciaFim.Text Then
      VBLibrary.VB6Methods.MsgBox6("Competência Inicial não pode ser maior que a Final.", MsgBoxStyle.Information, "AVISO")
      Exit Sub
    End If

    ' Uses the same range, occurrence, person, lotação and cargo conditions as sImprime, joined to
    ' MATRICULA_EXTERNA for the matrícula and name, one row per person.
    sSQL = "select distinct codpessoa, mteNroMatrExterno, mteNomeExtenso from CPA_OCORRENCIA_PONTO, PESSOA_FUNC, PESSOA_FIS_FUNC, MATRICULA_EXTERNA"
    sSQL = sSQL & " Where CodPessoa = pfuCodPessoa"
    sSQL = sSQL & " and CodPessoa = pffCodPessoa"
    sSQL = sSQL & " and CodPessoa = mteCodPessoa"
    sSQL = sSQL & " and competencia>=" & mskCompetenciaIni.Text
    sSQL = sSQL & " and competencia<=" & mskCompetenciaFim.Text
    sSQL = sSQL & " and (CodOcorrencia in (1,2,6,22,23) or CodOcorrencia>=50)"
    If lCodPessoa <> 0 Then
      sSQL = sSQL & " and CodPessoa = " & lCodPessoa
    End If

    sLotacao = ""
    If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
      For I = 0 To lstLotacao.ListCount - 1
        If lstLotacao.Selected(I) Then
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Left(lstLotacao.List(I), 17)), "'", "''") & "',"
        End If
      Next
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sLotacao & ")"
    End If

    sLotacao = ""
    If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
      For I = 0 To LstCargo.ListCount - 1
        If LstCargo.Selected(I) Then
          sLotacao = sLotacao & "'" & Replace(Trim(Strings.Left(LstCargo.List(I), 8)), "'", "''") & "',"
        End If
      Next
      sLotacao = Strings.Left(sLotacao, VBLibrary.VB6Methods.Len6(sLotacao) - 1)
      sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sLotacao & ")"
    End If

    sSQL = sSQL & " order by mteNomeExtenso"

    rs = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

    ' No matching person leaves the list empty and shows a notice.
    If rs.EOF Then
      VBLibrary.VB6Methods.MsgBox6("Nenhum colaborador selecionado", MsgBoxStyle.Information, "AVISO")
      Exit Sub
    End If

    Do While Not rs.EOF
      ' Layout is an 8-character matrícula, " - ", a 100-character name, then CodPessoa, which
      ' keeps the id at the end for sImprime's Right(...,8).
      Me.lstColab.AddItem(Strings.Left(rs.Fields("mteNroMatrExterno").Value & Space(8), 8) & " - " & Strings.Left(rs.Fields("mteNomeExtenso").Value & Space(100), 100) & rs.Fields("CodPessoa").Value, -1)
      rs.MoveNext()
    Loop


  End Sub

End Class
