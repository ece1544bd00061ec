' Lets the user narrow a list of people by branch, lotação, cargo and horário, then sets two
' per-person flags (geolocalizacao and pesAcessaPontoWeb) for every person picked. Form_Load fills
' the four filter lists, and the lotação, cargo and horário lists come from shared business
' objects. When tab 4 becomes current, SSTab_Click builds a SQL query from the filter selections
' and fills lstColab. The toolbar's SALVA button checks the user's privilege and then runs
' sAltera, which issues two UPDATEs per selected person. Each list entry stores its code in a
' fixed-width prefix or suffix that later code slices back out by position, so the padding widths
' used when filling and reading the lists must stay in step.
Imports VBLibrary
Imports VB = Microsoft.VisualBasic

Friend Class F77Geolocalizacao
    Inherits VB6Form
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Dim lCodPessoa As Integer
    Dim nroPrm As Short
    ''' <summary>
    ''' Privilege indicator assigned in Form_Load and passed to CR_f76ChecaUsrPriv before any save
    ''' is allowed.
    ''' </summary>
    Dim sUsrPrivInd As String = ""

    Dim oLot As New o76Lotacao
    Dim oCargo As New o76CadCargos
    Dim oFilial As New o76Filial
    Dim fJornada As Boolean
    Dim oCadCPess As New o77CadPessoa
    Dim oHorar As New o76Horarios
    Dim oPessoa As New o77PessoaPto
    Dim oCadEscDet As New o77CadEscDetalheNew

    Private Sub Check1_Click() Handles Check1.Click
        With oCargo
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' Checked shows Habilitado 0, unchecked uses 9, the same value Form_Load starts with.
            ' Reloading clears LstCargo, so any cargo selections made earlier are lost.
            .Habilitado = If(Check1.Value = 1, 0, 9)
            .MontaSet()
            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                ' The code is padded or cut to exactly 8 characters, because SSTab_Click reads the
                ' cargo code back with Left(entry, 8) and Trim.
                LstCargo.AddItem(VB.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With
    End Sub

    Private Sub Check2_Click() Handles Check2.Click
        With oHorar
            .BDConexao = CR77LibLogin.HSIS.BDConexao
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpHorar
            .TotalSet = True
            .OrdemSet = 1
            .CodGrupo = ""
            ' Checked shows Habilitado 0, unchecked uses 1, matching the initial load in
            ' Form_Load.
            .Habilitado = If(Check2.Value = 1, 0, 1)
            .MontaSet()
            Me.lstHorario.Clear()
            Do While oHorar.Retorno = 0
                Me.lstHorario.AddItem(VB.Left(.CodHorario & Space(8), 8) & " - " & .Descricao)
                .LeProximo()
            Loop
        End With
    End Sub

    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
        ' Unlike the other two reload handlers, this one does not set the connection; it relies on
        ' Form_Load having set BD and BDClasse on this shared oLot instance.
        With oLot
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            .LotAtiva = If(Me.chkDesabilitadas.Value = 1, 0, 1)
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            ' MontaSet positions the object on the first row. LeProximo advances it, and the loop
            ' ends as soon as Retorno is non-zero, so an empty set leaves the list empty.
            Do While oLot.Retorno = 0
                lstLotacao.AddItem(VB.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With
    End Sub

    Private Sub cmdDesmarca_Click() Handles cmdDesmarca.Click
        Dim i As Short

        ' The list is hidden while every item is toggled and shown again afterwards, so it is
        ' redrawn once instead of after each change. The same pattern repeats in the handlers
        ' below.
        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = False
        Next i
        lstLotacao.Visible = True
    End Sub

    Private Sub cmdMarca_Click() Handles cmdMarca.Click
        Dim i As Short

        lstLotacao.Visible = False
        For i = 0 To lstLotacao.ListCount - 1
            lstLotacao.Selected(i) = True
        Next i
        lstLotacao.Visible = True
    End Sub

    Private Sub Command1_Click() Handles Command1.Click
        Dim i As Short
        LstCargo.Visible = False
        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = True
        Next i
        LstCargo.Visible = True
    End Sub

    Private Sub Command2_Click() Handles Command2.Click
        Dim i As Short
        LstCargo.Visible = False
        For i = 0 To LstCargo.ListCount - 1
            LstCargo.Selected(i) = False
        Next i
        LstCargo.Visible = True
    End Sub

    Private Sub Command3_Click() Handles Command3.Click
        Dim i As Short
        lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = True
        Next i
        lstFilial.Visible = True
    End Sub

    Private Sub Command4_Click() Handles Command4.Click
        Dim i As Short

        lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next i
        lstFilial.Visible = True
    End Sub

    Private Sub Command5_Click() Handles Command5.Click
        Dim i As Short

        lstColab.Visible = False
        For i = 0 To lstColab.ListCount - 1
            lstColab.Selected(i) = False
        Next i
        lstColab.Visible = True
    End Sub

    Private Sub Command6_Click() Handles Command6.Click
        Dim i As Short

        lstColab.Visible = False
        For i = 0 To lstColab.ListCount - 1
            lstColab.Selected(i) = True
        Next i
        lstColab.Visible = True
    End Sub

    Private Sub Command7_Click() Handles Command7.Click
        Dim i As Short
        Me.lstHorario.Visible = False
        For i = 0 To Me.lstHorario.ListCount - 1
            Me.lstHorario.Selected(i) = False
        Next i
        Me.lstHorario.Visible = True
    End Sub

    Private Sub Command8_Click() Handles Command8.Click
        Dim i As Short

        Me.lstHorario.Visible = False
        For i = 0 To Me.lstHorario.ListCount - 1
            Me.lstHorario.Selected(i) = True
        Next i
        Me.lstHorario.Visible = True
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) _
    Handles CRTBAR1.Clicado
        ' Any error raised while handling a toolbar button, including inside sAltera's caller
        ' path, is ignored here.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "SALVA"
                ' Saving stops silently when the user lacks the change privilege for sUsrPrivInd.
                If CR77Lib.CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR0AltPriv, 0) = False Then Exit Sub
                Call sAltera()
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0001000")

        ' Must be set before any save, since the SALVA privilege check reads it.
        sUsrPrivInd = L_LIB.A_Priv.CadColab

        Me.Top = 50
        Me.Left = 50

        SSTab.Tab = 0
        ' Branches are loaded by direct SQL, while lotação, cargo and horário are loaded below
        ' through the shared objects that the reload handlers later reuse.
        Call sListaFilial()

        With oLot
            .BD = CR77LibLogin.HSIS.BDConexao
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpLotac
            .TotalSet = True
            .LotAtiva = 1
            .MontaSet(crEnumLotSelectSet.cr0Lotacao)
            lstLotacao.Clear()
            Do While oLot.Retorno = 0
                lstLotacao.AddItem(VB.Left(.CodLotacao & Space(17), 17) & " - " & .Denominacao)
                .LeProximo(crEnumLotSelectSet.cr0Lotacao)
            Loop
        End With

        With oCargo
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpCargo
            .TotalSet = True
            .OrdemSet = 1
            ' Habilitado 9 here matches the unchecked state of Check1, so the initial list equals
            ' what Check1_Click shows when unchecked.
            .Habilitado = 9
            .MontaSet()
            LstCargo.Clear()
            Do While oCargo.Retorno = 0
                LstCargo.AddItem(VB.Left(.CodCargo & Space(8), 8) & " - " & .Denominacao)
                .LeProximo()
            Loop
        End With

        With oHorar
            .BDConexao = CR77LibLogin.HSIS.BDConexao
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77Lib.P_EmpHorar
            .TotalSet = True
            .OrdemSet = 1
            .Habilitado = 1
            .MontaSet()
            Me.lstHorario.Clear()
            Do While oHorar.Retorno = 0
                Me.lstHorario.AddItem(VB.Left(.CodHorario & Space(8), 8) & " - " & .Descricao)
                .LeProximo()
            Loop
        End With

    End Sub

    Private Sub sListaFilial()
        On Error GoTo L1
        Dim sSQL As String

        sSQL = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        lstFilial.Clear()
        ' For users with level above 0, when the module's restriction type is above 1, only
        ' branches linked to one of the current user's profiles through SIS_PERFIL_FILIAL are
        ' listed. Otherwise every enabled branch of the company is listed.
        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then
            sSQL = sSQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            sSQL = sSQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            sSQL = sSQL & " AND F.filNroFilial = PF.NroFilial"
            sSQL = sSQL & " AND F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            ' A branch counts as enabled when filHabilitado is 0 or null.
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            sSQL = sSQL & " AND PF.CodPerfil IN "
            sSQL = sSQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            sSQL = sSQL & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
        Else
            sSQL = sSQL & " FROM FILIAL F"
            sSQL = sSQL & " WHERE F.filCodEmpresa  in ('" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "')"
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        sSQL = sSQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        Dim rst As ADODB.Recordset
        rst = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)
        Do While rst.EOF = 0
            ' The branch number is left-padded to 4 digits, so branch 7 becomes "0007 - Name".
            ' SSTab_Click reads Left(entry, 4) and applies Val, which gives back 7.
            Me.lstFilial.AddItem(VB.Right("0000" & rst.Fields("FilNroFilial").Value, 4) & " - " & rst.Fields("filNomeFilial").Value)
            rst.MoveNext()
        Loop
L0:
        ' rst is checked for Nothing because an error before Execute returns jumps here through L1
        ' with no recordset assigned.
        If Not rst Is Nothing Then rst.Close()
        rst = Nothing
        Exit Sub

L1:
        ' When the error handler returns 5, execution resumes at the statement after the failing
        ' one. Any other result goes straight to cleanup at L0.
        Select Case CR77Lib.oErr.CR_TrataErros(VB.Err.Number, ErrorToString(), 0, "Carrega Filiais")
            Case 5
                Resume Next
        End Select
        Resume L0

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' No Handles clause is shown here. The value 3 passed in is ignored by SSTab_Click, which only
    ''' re-queries when the current tab is 4, so changing the order refreshes lstColab only while
    ''' that tab is open.
    ''' </summary>
    Private Sub opOrdem_Click(ByRef Index As Short)
        Dim IndTab As Short

        IndTab = 3
        Call SSTab_Click(IndTab)

    End Sub

    Private Sub SSTab_Click(ByRef PreviousTab As Short) Handles SSTab.Click
        Dim mil As Object
        Dim Cta As Object
        Dim sCods As String

        Dim sSQL As String
        Dim rst As ADODB.Recordset
        Dim oPess As New o77PessoaPto

        ' Only tab 4 triggers the query. Every visit rebuilds lstColab from scratch, which
        ' discards earlier person selections.
        If SSTab.Tab = 4 Then
            lstColab.Clear()
            sSQL = "select codpessoa, mteNroMatrExterno, mteNomeExtenso "
            sSQL = sSQL & " from CPA_PESSOA, PESSOA_FUNC, PESSOA_FIS_FUNC, MATRICULA_EXTERNA, PESSOA_PESS"
            sSQL = sSQL & " Where CodPessoa = pfuCodPessoa"
            sSQL = sSQL & " and CodPessoa = pffCodPessoa"
            sSQL = sSQL & " and CodPessoa = mteCodPessoa"
            sSQL = sSQL & " and CodPessoa = pesCodPessoa"
            sSQL = sSQL & " and mteultsituacao <>'3'"
            sSQL = sSQL & " and mtecodempresa ='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"

            '[ FILIAL ]
            sCods = ""
            ' A filter is added only when some but not all items are selected. Selecting none or
            ' all leaves the column unfiltered.
            If lstFilial.SelCount > 0 And lstFilial.ListCount <> lstFilial.SelCount Then
                For mil = 0 To lstFilial.ListCount - 1
                    If lstFilial.Selected(mil) Then
                        sCods = sCods & Val(Trim(VB.Left(lstFilial.List(mil), 4))) & ","
                    End If
                Next mil

                ' Drops the trailing comma. For example, branches 0003 and 0012 give "3,12," and
                ' then "3,12".
                sCods = VB.Left(sCods, VB6Methods.Len6(sCods) - 1)
                sSQL = sSQL & " AND MATRICULA_EXTERNA.mteNroFilial IN (" & sCods & ")"
            End If
            '[ LOTACAO ]
            sCods = ""
            If lstLotacao.SelCount > 0 And lstLotacao.ListCount <> lstLotacao.SelCount Then
                For mil = 0 To lstLotacao.ListCount - 1
                    If lstLotacao.Selected(mil) Then
                        ' Lotação codes are quoted as strings with apostrophes doubled, and they
                        ' are read from the same 17-character prefix written in Form_Load.
                        sCods = sCods & "'" & Replace(Trim(VB.Left(lstLotacao.List(mil), 17)), "'", "''") & "',"
                    End If
                Next mil

                sCods = VB.Left(sCods, VB6Methods.Len6(sCods) - 1)
                sSQL = sSQL & " AND PESSOA_FUNC.pfuCodLotacao IN (" & sCods & ")"
            End If

            '[ CARGO ]
            sCods = ""
            If LstCargo.SelCount > 0 And LstCargo.ListCount <> LstCargo.SelCount Then
                For Cta = 0 To LstCargo.ListCount - 1
                    If LstCargo.Selected(Cta) Then
                        sCods = sCods & "'" & Replace(Trim(VB.Left(LstCargo.List(Cta), 8)), "'", "''") & "',"
                    End If
                Next Cta
                sCods = VB.Left(sCods, VB6Methods.Len6(sCods) - 1)
                sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodCargo IN (" & sCods & ")"
            End If

            '[ HORARIOS ]
            sCods = ""
            If Me.lstHorario.SelCount > 0 And Me.lstHorario.ListCount <> Me.lstHorario.SelCount Then
                For Cta = 0 To Me.lstHorario.ListCount - 1
                    If Me.lstHorario.Selected(Cta) Then
                        sCods = sCods & "'" & Replace(Trim(VB.Left(Me.lstHorario.List(Cta), 8)), "'", "''") & "',"
                    End If
                Next Cta
                sCods = VB.Left(sCods, VB6Methods.Len6(sCods) - 1)
                sSQL = sSQL & " AND PESSOA_FIS_FUNC.pffCodHorario IN (" & sCods & ")"
            End If

            'RESTRICAO DO USUARIO LOGADO
            sSQL = sSQL & CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)

            '[ ORDEM ]
            If opOrdem(0).Value Then
                sSQL = sSQL & " order by mteNomeExtenso"
            Else
                sSQL = sSQL & " order by mteNroMatrExterno"
            End If

            rst = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)
            ' With no matching rows, a message is shown and the list stays empty.
            If rst.EOF Then
                VB6Methods.MsgBox6("Nenhum colaborador selecionado", MsgBoxStyle.Information, "AVISO")
                rst.Close()
                rst = Nothing
                Exit Sub
            End If
            Do While rst.EOF = 0
                ' Each entry is laid out as the matriculation padded to 8, then " - ", then the
                ' name padded or cut to 100, with CodPessoa appended directly. sAltera recovers
                ' CodPessoa from the last 8 characters, so it assumes the code fits in 8
                ' characters. For example, CodPessoa 1234 ends the entry as "    1234", and Trim
                ' gives "1234".
                Me.lstColab.AddItem(VB.Left(rst.Fields("mteNroMatrExterno").Value & Space(8), 8) & " - " & VB.Left(rst.Fields("mteNomeExtenso").Value & Space(100), 100) & rst.Fields("CodPessoa").Value)
                rst.MoveNext()
            Loop
            rst.Close()
            rst = Nothing
        End If
    End Sub

    Public Sub sAltera()
        On Error GoTo L1
        Dim mil As Short
        Dim sSQL As String

        sSQL = ""
        ' Without any selected person the method returns before changing the cursor, so no restore
        ' is needed.
        If lstColab.SelCount = 0 Then
            VB6Methods.MsgBox6("Nenhum colaborador selecionado.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        For mil = 0 To lstColab.ListCount - 1
            If lstColab.Selected(mil) Then
                ' The trimmed suffix is converted implicitly to Integer. A non-numeric suffix
                ' raises an error that is handled at L1.
                lCodPessoa = Trim(VB.Right(lstColab.List(mil), 8))
                ' The checkbox's Value is written straight into the UPDATE, so both flags receive
                ' the same value for every selected person.
                sSQL = "Update CPA_PESSOA set geolocalizacao = " & chkGeolocalizacao.Value
                sSQL = sSQL & " WHERE CodPessoa =" & lCodPessoa
                ' Each statement runs on its own with no transaction shown, so updates made before
                ' an error stay applied.
                CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

                ' The web point access flag lives in PESSOA_PESS, keyed by pesCodPessoa rather
                ' than CodPessoa.
                sSQL = "Update PESSOA_PESS set pesAcessaPontoWeb = " & chkPontoWeb.Value
                sSQL = sSQL & " WHERE pesCodPessoa =" & lCodPessoa
                CR77LibLogin.HSIS.BDConexao.Execute(sSQL)

            End If
        Next mil

L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        ' On any error the message is shown and control resumes at L0, which restores the cursor.
        ' The people not yet processed are left unchanged.
        CR77Lib.CR_s77ExibeMsg(VB.Err, "Geolocalização")
        Resume L0
        Resume

    End Sub

End Class
