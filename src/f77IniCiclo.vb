' Maintains the initial cycle ("Fase") records of one work schedule, one per competence period.
' The caller sets Horario, then calls Exibe, which builds the grid headers, fills the grid through
' sCarregaGrade and shows the form. Clicking a grid row copies its cells into the edit fields and
' reloads that record through sCarregaObjeto. Toolbar buttons are dispatched by key in
' CRTBAR1_Clicado, which calls oCadIniCiclo's Inclui, Edita or Exclui and writes an audit entry.
' The fLoading flag is raised during programmatic field changes so the Change handlers do not
' reset the toolbar.
Imports VBLibrary

Partial Friend Class f77IniCiclo
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Form_Load gives it its class and connection. Its Carrega call fills InicCiclos, which both
    ''' the grid load and the single-record load read.
    ''' </summary>
    Private oCadIniCiclo As New o77CadIniCiclo
    ''' <summary>
    ''' Shared working record. sCarregaGrade reuses it as its For Each variable, sCarregaObjeto
    ''' replaces it with Item(1), and the save and delete branches fill its key fields before
    ''' handing it to oCadIniCiclo.
    ''' </summary>
    Private oIniCiclo As New o77IniCiclo
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code writes to mskCompet or txCiclo, so their Change handlers leave the toolbar
    ''' pattern untouched.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Chooses Inclui over Edita in SALVA and picks the audit wording. INCLUI sets it; EDITA and
    ''' CANCELA clear it.
    ''' </summary>
    Private fInclusao As Boolean
    Private fModoExibe As Boolean

    Private fAlterou As Boolean
    ''' <summary>
    ''' Schedule code used as the Carrega filter in sCarregaGrade and as column 0 text. It must be
    ''' set through Horario before Exibe runs.
    ''' </summary>
    Private sHorario As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Untyped setter; CStr turns the value into the schedule code.
    ''' </summary>
    Public WriteOnly Property Horario()
        Set(ByVal Value)
            sHorario = CStr(Value)
        End Set
    End Property

    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Key. Each branch that changes data first checks the user's
    ''' privilege and exits silently when the check fails.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro
        Dim sResposta As String = ""

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEA, 0) Then Exit Sub

                fInclusao = False
                SSTab1.Tab = 1
                SSTab1.TabCaption(1) = "Edição"
                SSTab1.TabEnabled(1) = True

                CRTBAR1.CR_SetBarra("2112110")

                ' Competence stays locked while editing because, with the schedule codes, it
                ' identifies the record that Edita and Exclui act on. INCLUI unlocks it.
                mskCompet.Enabled = False
                txCiclo.Enabled = True
            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEA, 0) Then Exit Sub

                sLimpaTela()
                fInclusao = True
                CRTBAR1.CR_SetBarra("2222120")
                SSTab1.Enabled = True
                SSTab1.Tab = 1
                SSTab1.TabEnabled(1) = True
                SSTab1.TabCaption(1) = "Inclusão"

                mskCompet.Enabled = True
                txCiclo.Enabled = True
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEX, 0) Then Exit Sub

                ' Deletion proceeds only when the confirmation returns Yes.
                If oErr.CR_Msg(12, 292, "Exclusão") = MsgBoxResult.Yes Then
                    oIniCiclo.CodEmpHorario = P_EmpHorar
                    oIniCiclo.CodHorario = txCodHorario.Text
                    ' CInt raises on an empty or non-numeric mask, and Trata_Erro then reports the
                    ' error.
                    oIniCiclo.Compet = CInt(mskCompet.Text)
                    oCadIniCiclo.Exclui(oIniCiclo)

                    oAudit.CR_Registra("Cad. Inicial Ciclos/Exclusão/Compet/Nro Ciclo: " & mskCompet.Text & "/" & txCiclo.Text)
                    ' Presses the crSalvar button, as the SALVA branch does after a successful
                    ' save.
                    CRTBAR1.CR_ClicaBotao(crSalvar)
                End If
            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, crEA, 0) Then Exit Sub

                If Not VB6Methods.IsNumeric6(txCiclo.Text) Then
                    VB6Methods.MsgBox6("Informe o Número do Ciclo", MsgBoxStyle.Information, "AVISO")
                    txCiclo.SetFocus()
                    Exit Sub
                End If

                ' Val("6") gives 6, which is above 5, so the user is warned and focus returns to
                ' the field.
                If (Val(txCiclo.Text) < 1) Or (Val(txCiclo.Text) > 5) Then
                    VB6Methods.MsgBox6("Os Ciclos devem estar entre 1 e 5", MsgBoxStyle.Information, "AVISO")
                    txCiclo.SetFocus()
                    Exit Sub
                End If

                If oLib.CR_fValidaCompetencia(mskCompet.Text) Then
                    VB6Methods.MsgBox6("Competência Inválida", MsgBoxStyle.Information, "AVISO")
                    mskCompet.SetFocus()
                    Exit Sub
                End If

                ' Exclui imagens de ponto (cpa_imagem_ponto) para o novo horario (ciclo)
                If VB6Methods.MsgBox6("ATENÇÃO : Deseja realmente excluir TODAS as apurações da competência " & mskCompet.FormattedText & _
                " horário " & txCodHorario.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Nothing) = MsgBoxResult.No Then Exit Sub

                ' Every punch image row for this competence and schedule is deleted before Inclui
                ' or Edita runs. The "?" placeholders are bound in the order the two parameters
                ' are appended below.
                sResposta = "DELETE FROM CPA_IMAGEM_PONTO WHERE " & _
                            "Competencia = ? and " & _
                            "CodHorario = ?"

                Dim cmdExclui As New ADODB.Command
                cmdExclui.ActiveConnection = HSIS.BDConexao
                cmdExclui.CommandText = sResposta
                cmdExclui.Parameters.Append(cmdExclui.CreateParameter("Competencia", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(mskCompet.Text)))
                ' The parameter size is the text length plus one; for example, code "A12" gives
                ' size 4.
                cmdExclui.Parameters.Append(cmdExclui.CreateParameter("CodHorario", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Len(txCodHorario.Text) + 1, txCodHorario.Text))
                cmdExclui.Execute()
                oAudit.CR_Registra("Cad. Inicial Ciclos/Exclusão/Compet/Horário: " & mskCompet.Text & "/" & txCodHorario.Text)

                ' The hourglass is set only after the deletion. Trata_Fim restores the arrow on
                ' both normal completion and error.
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                With oIniCiclo
                    .CodEmpHorario = P_EmpHorar
                    .CodHorario = txCodHorario.Text
                    .Compet = mskCompet.Text
                    .Ciclo = Val(txCiclo.Text)
                End With

                ' If Inclui or Edita raises, this method does not restore the rows already deleted
                ' above.
                If fInclusao Then
                    oCadIniCiclo.Inclui(oIniCiclo)
                Else
                    oCadIniCiclo.Edita(oIniCiclo)
                End If

                oAudit.CR_Registra("Cad. Inicial Ciclos/" & If(fInclusao, "Inclui/", "Edita/") & "Compet/Nro Ciclo: " & mskCompet.Text & "/" & txCiclo.Text)

                CRTBAR1.CR_ClicaBotao(crSalvar)

            Case "CANCELA"
                ' Cancels editing: it returns to tab 0, disables the edit tab, clears the fields
                ' and reloads the grid.
                CRTBAR1.CR_SetBarra("1222220")
                SSTab1.Tab = 0
                SSTab1.TabCaption(1) = "..."
                SSTab1.TabEnabled(1) = False
                fInclusao = False

                sLimpaTela()
                sCarregaGrade()

                mskCompet.Enabled = False
                txCiclo.Enabled = False
                VB6Methods.DoEvents6()
        End Select

Trata_Fim:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Any runtime error in the handler is shown with the context "Operação", then control resumes at
' Trata_Fim.
Trata_Erro:
        CR_s77ExibeMsg(Err(), "Operação")
        Resume Trata_Fim
        Resume
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon

        CR77Lib.CR_s77SetLeftPos(Me, 0)
        ' Privilege key passed to every CR_f76ChecaUsrPriv call in the toolbar handler.
        sUsrPrivInd = A_Priv.CadJornada

        SSTab1.Tab = 0
        SSTab1.TabCaption(1) = "..."
        SSTab1.TabEnabled(1) = False

        ' Passa esquema de conexão/classe
        With oCadIniCiclo
            .BDClasse = HSIS.BDClasse
            ' The component's connection is set up here, before any Carrega call.
            CR77LibLogin.SetaConexao(.BDConexao)
        End With
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        CR77Lib.CR_s77SetLeftPos(Me, 1)
    End Sub

    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid

            .Col = 0
            ' An empty code cell, such as a blank padding row, presses crSalvar instead of loading
            ' a record.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crSalvar)
            Else
                txCodHorario.Text = .Text

                .Col = 1
                lblHNormal.Caption = .Text

                .Col = 2
                mskCompet.Text = .Text

                .Col = 3
                txCiclo.Text = .Text

                ' Reloads the record by schedule code and the competence just copied from the row.
                sCarregaObjeto()
                CRTBAR1.CR_SetBarra("2112110")
                ' Extends the selection across every column so the whole row appears selected.
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    Private Sub grGrid_DblClick() Handles grGrid.DblClick

        With grGrid

            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crSalvar)
            Else

                txCodHorario.Text = .Text

                .Col = 1
                lblHNormal.Caption = .Text

                .Col = 2
                mskCompet.Text = .Text

                .Col = 3
                txCiclo.Text = .Text

                sCarregaObjeto()
                ' Double-click loads the row like a single click, then presses crAbre instead of
                ' only setting the toolbar.
                CRTBAR1.CR_ClicaBotao(crAbre)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Caller entry point. ModoSelecao enables selection on the toolbar, the schedule description
    ''' comes from sHorario, and the grid gets four columns before the first load.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_SetBarra("1222220")

        fModoExibe = ModoSelecao
        txCodHorario.Text = sHorario
        Me.lblHNormal.Caption = oModObj.CR_f76GetDescHorario(P_EmpHorar, sHorario)

        With grGrid
            .Cols = 4

            ' Row 0 is the header row; data rows start at 1 in sCarregaGrade.
            .Row = 0

            .Col = 0
            .ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(0) = 800
            .Text = "Cód."

            .Col = 1
            .ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(1) = 3500
            .Text = "Horário"

            .Col = 2
            .ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(2) = 950
            .Text = "Compet."

            .Col = 3
            .ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
            .ColWidth(3) = 750
            .Text = "Fase"

        End With

        sCarregaGrade()
        ' Show with 0 opens the form modelessly after the grid is filled.
        Me.Show(0, Nothing)

    End Sub

    Private Sub sCarregaGrade()
        On Error GoTo Trata_Erro
        Dim qTotReg As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        fLoading = True
        With grGrid
            .Rows = 1
            ' Pre-sizes the grid to the height of the control; for example, a height of 2300 gives
            ' 10 rows, a header plus 9 blank rows.
            .Rows = .Height / 230
        End With

        qTotReg = 0

        With oCadIniCiclo
            .Carrega(P_EmpHorar, sHorario, 0)
            If Not .InicCiclos Is Nothing Then
                ' Each pass assigns the oIniCiclo field, so after the loop it holds the last
                ' record loaded.
                For Each oIniCiclo In .InicCiclos
                    With grGrid
                        qTotReg = qTotReg + 1
                        ' The grid grows one row at a time only once the pre-sized rows are used
                        ' up.
                        If qTotReg > .Rows - 1 Then
                            .Rows = qTotReg + 1
                        End If

                        .Row = qTotReg
                        .Col = 0
                        .Text = sHorario
                        .Col = 1
                        .Text = oModObj.CR_f76GetDescHorario(P_EmpHorar, sHorario)
                        .Col = 2
                        ' Competence is shown with the mask "####/##"; for example, 123405
                        ' displays as "1234/05".
                        .Text = VB6Methods.Format6(oIniCiclo.Compet, "####/##", 0, 0)
                        .Col = 3
                        .Text = CStr(oIniCiclo.Ciclo)

                    End With
                    VB6Methods.DoEvents6()
                Next
            End If
        End With

        ' The tab control is enabled only when at least one record was loaded.
        If qTotReg > 0 Then
            SSTab1.Enabled = True
        End If

Trata_Fim:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        CR_s77ExibeMsg(Err(), "Carga da Tela")
        Resume Trata_Fim
        Resume
    End Sub

    Private Sub sCarregaObjeto()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With oCadIniCiclo
            ' Competence 0 in sCarregaGrade loads all records of the schedule; here the competence
            ' typed in the mask narrows the result.
            .Carrega(P_EmpHorar, txCodHorario.Text, CInt(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)))
            If Not .InicCiclos Is Nothing Then
                ' Only the first returned record is used to refill the fields.
                oIniCiclo = .Item(1)
                With oIniCiclo
                    mskCompet.Text = CStr(.Compet)
                    txCiclo.Text = CStr(.Ciclo)
                End With
            End If
        End With

Trata_Fim:
        fLoading = False
        ' Cleared on every exit, including errors, once the fields hold the stored values.
        fAlterou = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        CR_s77ExibeMsg(Err(), "Busca Dados")
        Resume Trata_Fim
        Resume
    End Sub

    Private Sub sLimpaTela()
        On Error GoTo Trata_Erro

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        ' Cleared under fLoading so the Change handlers do not switch the toolbar.
        mskCompet.Text = ""
        txCiclo.Text = ""

Trata_Fim:
        fLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

Trata_Erro:
        Call CR_s77ExibeMsg(Err(), "Limpeza da Tela")
        Resume Trata_Fim
    End Sub

    Private Sub mskCompet_Change() Handles mskCompet.Change
        If Not fLoading Then
            ' A user edit in either field sets the toolbar pattern that txCiclo_Change also uses.
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub

    Private Sub txCiclo_Change() Handles txCiclo.Change
        If Not fLoading Then
            CRTBAR1.CR_SetBarra("2221120")
        End If
    End Sub
End Class
