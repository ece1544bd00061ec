' Saves and restores the state of a report filter screen as named consultas, and also handles its
' list, date and toolbar events. pSalvaFiltros writes each filter control as an entry keyed by
' screen name, consulta code and field name (CampoFiltro), through the shared oSalvaFil object.
' pBuscaFiltros reads those entries back one by one and sends each to its control by the same
' field name, so the names used in both methods must stay the same. The second toolbar sets
' vTpOper (0 idle, 1 include, 2 edit), and the SALVA branch reads it to decide whether to call
' Exclui before saving.
Imports VBLibrary

Partial Class F77RelOcorrencias
  Inherits VB6Form

#Region " CONTROLES WITHEVENTS DO FORMULÁRIO "
#End Region

  ''' <summary>
  ''' Clears every selection in lstCliente, keeping the list hidden while it is cleared and showing
  ''' it again afterwards.
  ''' </summary>
  Private Sub Command9_Click() Handles Command9.Click
    Dim i As Short
    With Me.lstCliente
      .Visible = False

      ' On an empty list ListCount - 1 is -1, so the loop body does not run.
      For i = 0 To .ListCount - 1
        .Selected(i) = False
      Next i

      .Visible = True
    End With
  End Sub

  ''' <summary>
  ''' Copies the date chosen in the picker into the matching text box; the next two handlers do the
  ''' same for the end date and the retroactive date.
  ''' </summary>
  Private Sub CRDater1_Click() Handles CRDater1.Click
    With Me.txDataInicial
      .Text = Me.CRDater1.Data
    End With
  End Sub

  Private Sub CRDater2_Click() Handles CRDater2.Click
    With Me.txDataFinal
      .Text = Me.CRDater2.Data
    End With
  End Sub

  Private Sub CRDater4_Click() Handles CRDater4.Click
    With Me.txDataRetroagida
      .Text = Me.CRDater4.Data
    End With
  End Sub

  ''' <summary>
  ''' Passes the matricula control's error to CR_ExibeErros with style 16 and a fixed caption.
  ''' </summary>
  Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
    Dim I As Short

    I = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
  End Sub

  Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
    On Error GoTo L1
    ' A successful answer stores the chosen person's code; any other answer resets lCodPessoa to
    ' 0, so later code sees no person selected.
    If Status = True Then
      lCodPessoa = CRMATR1.CR_oCodPessoa
    Else
      lCodPessoa = 0
    End If
    Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
L0:
    Exit Sub
' CR_TrataErros picks the outcome: vbIgnore resumes at the statement after the one that failed,
' and any other result jumps to L0 and leaves the sub.
L1:
    Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Sub: CRMATR1_Resposta")
      Case vbIgnore : Resume Next
      Case Else
        Resume L0
    End Select
  End Sub

  Private Sub CRTBAR1_Clicado(ByVal Button) Handles CRTBAR1.Clicado
    ' With Resume Next, an error raised while unloading or printing is skipped with no message.
    On Error Resume Next
    Select Case Button.Key
      Case "SAI"
        VB6Methods.Unload6(Me)
      Case "IMPRIME"
        sImprime()
    End Select
  End Sub

  Private Sub CRTBAR2_Clicado(ByVal Button) Handles CRTBAR2.Clicado
    On Error Resume Next
    Select Case Button.Key
      Case "SAI"
        ' Leaving save mode hides the save frame, restores the main toolbar layout and enables the
        ' filter frames again.
        vTpOper = 0
        Me.FrameSalvaCons.Visible = False
        CRTBAR1.CR_SetBarra("0000001")
        Me.FrmDataRetroagida.Enabled = True
        Me.frmCompet.Enabled = True
        Me.frmConsulta.Enabled = True
        Me.frmMatr.Enabled = True
      Case "SALVA"
        ' In edit mode with a name present, Exclui is called for this screen and code before
        ' pSalvaFiltros writes the current values. An include (vTpOper 1) saves without it.
        If vTpOper = 2 And TxNome.Text <> "" Then
          With oSalvaFil
            .NomeTela = "F77RelOcorrencias"
            .CodConsulta = Me.TxCodigo.Text
            .Exclui()
          End With
        End If
        pSalvaFiltros()
        ' Clicking refresh from code makes the toolbar reload its records after the save.
        Me.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBRefreshRecs)
      Case "EDITA"
        vTpOper = 2
        ' Include and edit put the bar in the same state, "2221100", and both enable TxNome for
        ' typing.
        Me.CRTBAR2.CR_SetBarra("2221100")
        Me.TxNome.Enabled = True
        Me.TxNome.SelStart = 0
        Me.TxNome.SelLength = VB6Methods.Len6(Me.TxNome.Text)
        Me.TxNome.SetFocus()
      Case "INCLUI"
        vTpOper = 1
        Me.CRTBAR2.CR_SetBarra("2221100")
        With oSalvaFil
          ' ConsultaProxIncl supplies the code for the new consulta, shown in TxCodigo.
          Me.TxCodigo.Text = .ConsultaProxIncl()
          Me.TxNome.Enabled = True
          Me.TxNome.SetFocus()
        End With
      Case "EXCLUI"
        vTpOper = 0
        ' Deleting needs a code. The refresh below runs whether or not the user confirms in
        ' CR_Msg.
        If Trim(Me.TxCodigo.Text) = "" Then
          VB6Methods.MsgBox6("Selecione uma consulta para a exclusão", MsgBoxStyle.Critical, "Crítica")
          Exit Sub
        End If
        If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
          With oSalvaFil
            .NomeTela = "F77RelOcorrencias"
            .CodConsulta = Me.TxCodigo.Text
            .Exclui()
          End With
        End If
        Me.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBRefreshRecs)
      Case "CANCELA"
        vTpOper = 0
        ' Cancel works by clicking the toolbar's Undo button.
        Me.CRTBAR2.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBUndo)
    End Select
  End Sub

  ''' <summary>
  ''' Each entry goes through the same steps: set CampoFiltro, take a new CampoIndex from
  ''' CampoProxIncl, set ConteudoFiltro, then call Salva(1) if BuscaChave finds no entry or Salva(2)
  ''' if it does. The method stops with a message if no name is given, and rebuilds the grid only
  ''' after a full save.
  ''' </summary>
  Private Sub pSalvaFiltros()
    Dim i As Integer
    Dim s As Object = Nothing

    If TxNome.Text = "" Then
      VB6Methods.MsgBox6("Informe o nome da Consulta!", MsgBoxStyle.Information, Nothing)
      TxNome.SetFocus()
      Exit Sub
    End If
    With oSalvaFil
      .NomeTela = "F77RelOcorrencias"
      .CodConsulta = Me.TxCodigo.Text
      .NomeConsulta = Me.TxNome.Text
      .CampoFiltro = "chkDesabilitadas"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = chkDesabilitadas.Value
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If
      .CampoFiltro = "Check1"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = Check1.Value
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If

      'dados do combo de frequencia
      .CampoFiltro = "MenorQue"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = Me.MskHora.Text
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If
      'fim combo de frequencia

      .CampoFiltro = "chkExportacao"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = chkExportacao.Value
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If
      ' For an option array only the checked index is stored, as a number; for example, if
      ' optQbr(3) is checked, 3 is saved under "Quebra". If no option in an array is checked,
      ' nothing is written for it.
      For s = 0 To 1
        If optRel(s).Value = True Then
          .CampoFiltro = "OpcRelat"
          .CampoIndex = .CampoProxIncl()
          .ConteudoFiltro = s
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next
      For s = 0 To 2
        If optAbono(s).Value = True Then
          .CampoFiltro = "Ocorrencias"
          .CampoIndex = .CampoProxIncl()
          .ConteudoFiltro = s
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next
      For s = 0 To 8
        If optQbr(s).Value = True Then
          .CampoFiltro = "Quebra"
          .CampoIndex = .CampoProxIncl()
          .ConteudoFiltro = s
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next
      For s = 0 To 1
        If optAbrangencia(s).Value = True Then
          .CampoFiltro = "Abrangencia"
          .CampoIndex = .CampoProxIncl()
          .ConteudoFiltro = s
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next
      ' Each selected list item is saved as its own entry under the same CampoFiltro, with a fresh
      ' CampoIndex, and the full item text is stored. pBuscaFiltros later matches only parts of
      ' that text.
      For i = 0 To Me.lstOcorrencias.ListCount - 1
        If Me.lstOcorrencias.Selected(i) = True Then
          .CampoFiltro = "ListOcorrencias"
          .CampoIndex = .CampoProxIncl()
          .ConteudoFiltro = Me.lstOcorrencias.List(i)
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next i
      For i = 0 To Me.lstFilial.ListCount - 1
        If Me.lstFilial.Selected(i) = True Then
          .CampoFiltro = "ListFilial"
          .CampoIndex = .CampoProxIncl()
          .ConteudoFiltro = Me.lstFilial.List(i)
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next i
      For i = 0 To Me.lstLotacao.ListCount - 1
        If Me.lstLotacao.Selected(i) = True Then
          .CampoFiltro = "ListLotacao"
          .CampoIndex = .CampoProxIncl()
          .ConteudoFiltro = Me.lstLotacao.List(i)
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next i
      'Filtro Cargo
      For i = 0 To Me.LstCargo.ListCount - 1
        If Me.LstCargo.Selected(i) Then
          .CampoFiltro = "ListCargo"
          .CampoIndex = .CampoProxIncl
          .ConteudoFiltro = Me.LstCargo.List(i)
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next
      'Filtro Escala
      For i = 0 To Me.LstEscala.ListCount - 1
        If Me.LstEscala.Selected(i) Then
          .CampoFiltro = "ListEscala"
          .CampoIndex = .CampoProxIncl
          .ConteudoFiltro = Me.LstEscala.List(i)
          If Not .BuscaChave() Then
            .Salva(1)
          Else
            .Salva(2)
          End If
        End If
      Next

      .CampoFiltro = "chkSubDivisao"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = chkSubDivisao.Value
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If
      .CampoFiltro = "chkPaginaNovaLotacao"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = chkPaginaNovaLotacao.Value
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If

      ' The lotacao pick is stored as a pair, the numeric code nroPrm and the description from
      ' txSubDvLot, so both can be restored.
      .CampoFiltro = "CodPickOpcLotac"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = nroPrm
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If
      .CampoFiltro = "DescPickOpcLotac"
      .CampoIndex = .CampoProxIncl()
      .ConteudoFiltro = txSubDvLot.Text
      If Not .BuscaChave() Then
        .Salva(1)
      Else
        .Salva(2)
      End If

    End With
    sMontaGrid()
  End Sub

  ''' <summary>
  ''' Does nothing if no consulta code is entered. Otherwise the screen is cleared first, so only
  ''' the stored entries end up selected. MontaSet opens the entries for this screen and code, and
  ''' each one is applied by its field name, so the order of entries does not matter. Names that
  ''' match no branch are skipped.
  ''' </summary>
  Private Sub pBuscaFiltros()
    Dim i As Integer

    If TxCodConsulta.Text = "" Then
      Exit Sub
    End If
    pLimpaTela()
    With oSalvaFil
      .NomeTela = "F77RelOcorrencias"
      .CodConsulta = Me.TxCodConsulta.Text
      .TotalSet = False
      .MontaSet()
      ' Retorno 0 means a current entry is available; any other value ends the loop.
      While .Retorno = 0
        If .CampoFiltro = "MenorQue" Then
          MskHora.Text = .ConteudoFiltro
          'fim combo de frequencia
        ElseIf .CampoFiltro = "chkExportacao" Then
          chkExportacao.Value = Val(.ConteudoFiltro)
        ElseIf .CampoFiltro = "OpcRelat" Then
          ' The stored number is used directly as the control-array index. It must stay within the
          ' range the save loops write: OpcRelat 0-1, Ocorrencias 0-2, Quebra 0-8, Abrangencia
          ' 0-1.
          optRel(Val(.ConteudoFiltro)).Value = True
        ElseIf .CampoFiltro = "Abrangencia" Then
          optAbrangencia(Val(.ConteudoFiltro)).Value = True
        ElseIf .CampoFiltro = "Ocorrencias" Then
          optAbono(Val(.ConteudoFiltro)).Value = True
        ElseIf .CampoFiltro = "Quebra" Then
          optQbr(Val(.ConteudoFiltro)).Value = True
        ElseIf .CampoFiltro = "ListOcorrencias" Then
          For i = 0 To Me.lstOcorrencias.ListCount - 1
            ' An occurrence item matches when the numeric values of its first 4 characters match,
            ' the trimmed characters 108 to 110 match, and the last 2 characters match. For
            ' example, "0012" and "12  " both give Val 12.
            If (Val(Strings.Left(Me.lstOcorrencias.List(i), 4)) = Val(Strings.Left(.ConteudoFiltro, 4))) And _
            (Trim(Mid(Me.lstOcorrencias.List(i), 108, 3)) = Trim(Mid(.ConteudoFiltro, 108, 3))) And _
            (Strings.Right(Me.lstOcorrencias.List(i), 2) = Strings.Right(.ConteudoFiltro, 2)) Then
              Me.lstOcorrencias.Selected(i) = True
            End If
          Next i
        ElseIf .CampoFiltro = "ListFilial" Then
          For i = 0 To Me.lstFilial.ListCount - 1
            ' Filial items are matched only by the numeric value of their first 4 characters.
            If (Val(Strings.Left(Me.lstFilial.List(i), 4)) = Val(Strings.Left(.ConteudoFiltro, 4))) Then
              Me.lstFilial.Selected(i) = True
            End If
          Next i
        ElseIf .CampoFiltro = "ListLotacao" Then
          For i = 0 To Me.lstLotacao.ListCount - 1
            ' Lotacao, cargo and escala items are matched by their trimmed first 17, 8 and 10
            ' characters, so text after that prefix can differ.
            If (Trim(Strings.Left(Me.lstLotacao.List(i), 17)) = Trim(Strings.Left(.ConteudoFiltro, 17))) Then
              Me.lstLotacao.Selected(i) = True
            End If
          Next i
        ElseIf .CampoFiltro = "ListCargo" Then
          For i = 0 To Me.LstCargo.ListCount - 1
            If (Trim(Strings.Left(Me.LstCargo.List(i), 8)) = Trim(Strings.Left(.ConteudoFiltro, 8))) Then
              Me.LstCargo.Selected(i) = True
            End If
          Next i
        ElseIf .CampoFiltro = "ListEscala" Then
          For i = 0 To Me.LstEscala.ListCount - 1
            If (Trim(Strings.Left(Me.LstEscala.List(i), 10)) = Trim(Strings.Left(.ConteudoFiltro, 10))) Then
              Me.LstEscala.Selected(i) = True
            End If
          Next i
        ElseIf .CampoFiltro = "chkSubDivisao" Then
          chkSubDivisao.Value = Val(.ConteudoFiltro)
        ElseIf .CampoFiltro = "chkPaginaNovaLotacao" Then
          chkPaginaNovaLotacao.Value = Val(.ConteudoFiltro)
        ElseIf .CampoFiltro = "CodPickOpcLotac" Then
          ' CShort raises an error if the stored value is not numeric; nothing in this method
          ' handles it.
          nroPrm = CShort(.ConteudoFiltro)
        ElseIf .CampoFiltro = "DescPickOpcLotac" Then
          txSubDvLot.Text = .ConteudoFiltro
        ElseIf .CampoFiltro = "Check1" Then
          Check1.Value = Val(.ConteudoFiltro)
        ElseIf .CampoFiltro = "chkDesabilitadas" Then
          chkDesabilitadas.Value = Val(.ConteudoFiltro)
        End If
        ' Moves to the next entry; without this call Retorno would not change and the loop would
        ' not end.
        .LeProximo()
      End While
    End With
  End Sub

End Class
