' Lists a company's departments (lotação) in a grid with the clock ID (DePara) stored for each in
' CPA_LOTACAO, and lets the user edit that ID. sCarregaGrid fills the grid and clears the edit
' boxes. A grid click copies the chosen row into those boxes. Typing in txID switches the toolbar
' to its editing state. SALVA rewrites the ID, then presses Cancel, which reloads the grid. The
' fLoading flag keeps programmatic text changes from looking like user edits.
Option Strict Off
Option Explicit On

Imports ADODB

Friend Class f77CadLotacaoPonto
    Inherits VBLibrary.VB6Form

    Dim fLoading As Boolean '' indica se o objeto ainda está sendo carregado

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Starts with pHabilitado 0, the same filter the unchecked box gives.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        Call CR_s77SetLeftPos(Me, 0)

        Dim wPrivilegio As String : wPrivilegio = A_Priv.CadOcorrPonto

        With CRTBAR1
            Call .CR_SetBarra("0002200")
        End With

        Call sCarregaGrid(0)

    End Sub

    ''' <summary>
    ''' When pHabilitado is 0, only rows whose lotHabilitado equals 0 are kept; any other value
    ''' lists every department of P_EmpLotac. fLoading stays true while the grid and text boxes are
    ''' rebuilt.
    ''' </summary>
    Sub sCarregaGrid(ByRef pHabilitado As Short)

        Dim Rst As ADODB.Recordset
        Dim vTot As Short
        Dim ss As String
        Dim vRecs As Object

        fLoading = True

        ' The @, $[...] and % markers are left for oSQL.CR_Traduz to rewrite into the SQL actually
        ' executed. If translation fails, the error is shown, fLoading is reset and the grid is
        ' left untouched.
        ss = "SELECT * FROM "
        ss = ss & "("
        ss = ss & " lotacao l LEFT JOIN CPA_LOTACAO c  ON "
        ss = ss & " (l.lotCodlotacao = c.CodLotacao@ "
        ss = ss & " AND L.lotCodEmpresa =c.codemplotac@)"
        ss = ss & ")"
        ss = ss & " Where L.lotCodEmpresa = $[" & P_EmpLotac & "]"
        If pHabilitado = 0 Then
            ss = ss & " AND l.lotHabilitado = %" & CStr(pHabilitado)
        End If

        ss = ss & " order by l.lotCodlotacao "

        With oSQL
            If .CR_Traduz(ss, False) Then
                Rst = HSIS.BDConexao.Execute(.CR_SQLGerado, , 0)
            Else
                Call oErr.CR_ExibeErros(1019, .CR_MsgErro & vbCrLf & .CR_SQLGerado, vbCritical, vRecs, 0)
                fLoading = False
                Exit Sub
            End If
        End With

        ' Clearing txID raises txID_Change, which fLoading makes a no-op here.
        txCodigo.Text = ""
        txDescricao.Text = ""
        txID.Text = ""

        With Grid
            .Clear()
            .Row = 0
            .Col = 0
            .Text = "Código"
            .ColWidth(0) = 1600
            .ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
            .Col = 1
            .Text = "Descrição"
            .ColWidth(1) = 4000

            .Col = 2
            .Text = "ID"
            .ColWidth(2) = 900
            .ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

            ' Only the header row remains, so data rows start at row 1 with vTot as their index.
            .Rows = 1
        End With

        vTot = 0
        Do While Not Rst.EOF
            vTot = vTot + 1
            Grid.Rows = Grid.Rows + 1
            Grid.Row = vTot
            Grid.Col = 0
            Grid.Text = Rst.Fields("lotCodlotacao").Value

            Grid.Col = 1
            Grid.Text = Rst.Fields("lotDenominacao").Value

            Grid.Col = 2
            ' The LEFT JOIN gives Null DePara for departments without an ID; concatenating with ""
            ' turns that into an empty cell.
            Grid.Text = "" & Rst.Fields("DePara").Value

            Rst.MoveNext()
        Loop
        Rst.Close()

        ' Pads the grid with blank rows up to 22 in all. For example, 5 departments give 6 rows,
        ' so 16 blanks are added.
        If Grid.Rows < 22 Then
            For vTot = 1 To 22 - Grid.Rows
                Grid.Rows = Grid.Rows + 1
            Next
        End If

        fLoading = False

    End Sub

    Private Sub chkDesabilitadas_Click() Handles chkDesabilitadas.Click
        ' Checked lists every department of the company; unchecked only the enabled ones.
        Call sCarregaGrid(CShort(chkDesabilitadas.Value))
        CRTBAR1.CR_SetBarra("0002200")
    End Sub

    ''' <summary>
    ''' Any runtime error jumps to TrapErro, shows the message, and resumes at GoExit to restore the
    ''' arrow pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrapErro

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "SALVA"
                If Not CR_f76ChecaUsrPriv(A_Priv.CadOcorrPonto, CRSegMgr80.crEnumPrivilegios.crPrivEdita, 0) Then Exit Sub
                ' A department is chosen in the grid before its ID can be saved.
                If txCodigo.Text = "" Then Exit Sub

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                ' One clock code (DePara) per department; an empty ID removes it.
                sBDExecuta(HSIS.BDConexao, "DELETE FROM CPA_LOTACAO WHERE CodEmpLotac = ? AND CodLotacao = ?", P_EmpLotac, txCodigo.Text)
                If Trim(txID.Text) <> "" Then
                    sBDExecuta(HSIS.BDConexao, "INSERT INTO CPA_LOTACAO (CodEmpLotac, CodLotacao, DePara) VALUES (?, ?, ?)", P_EmpLotac, txCodigo.Text, Trim(txID.Text))
                End If
                Call oAudit.CR_Registra("Cad. Lotação Ponto/Edita/Código: " & txCodigo.Text)
                ' Pressing Cancel reloads the grid with the current checkbox filter, so the saved
                ' ID shows up in the list.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)

            Case "CANCELA"
                Call sCarregaGrid(CShort(chkDesabilitadas.Value))
                CRTBAR1.CR_SetBarra("0002200")

        End Select

GoExit:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub

TrapErro:
        Call CR_s77ExibeMsg(Err, "Operação")
        Resume GoExit
    End Sub

    ''' <summary>
    ''' Only warns about the first listed department with an empty ID. Cancel is never set, so the
    ''' form still closes.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        Dim i As Short

        Call sGeraTabDetalhe(0)

        oErr.CR_HideStaticMsg("")

        With Grid
            .Col = 2

            ' Blank padding rows have no code in column 0 and are skipped by the check.
            For i = 1 To .Rows - 1
                .Row = i
                If .Text = "" AndAlso .TextMatrix(i, 0) <> "" Then
                    VBLibrary.VB6Methods.MsgBox6("AVISO: Todas as lotações devem ser identificadas com seu código ID", MsgBoxStyle.Information, "AVISO")
                    Exit Sub
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Clicks on the header or on blank padding rows are ignored. Setting fLoading stops the copy
    ''' into txID from enabling Save.
    ''' </summary>
    Private Sub Grid_Click() Handles Grid.Click

        fLoading = True

        With Grid
            If .RowSel = 0 Then
                fLoading = False
                Exit Sub
            End If
            If .TextMatrix(.RowSel, 0) = "" Then
                fLoading = False
                Exit Sub
            End If

            txCodigo.Text = .TextMatrix(.RowSel, 0)
            txDescricao.Text = .TextMatrix(.RowSel, 1)
            txID.Text = .TextMatrix(.RowSel, 2)
            txID.SetFocus()
        End With

        fLoading = False

    End Sub


    ''' <summary>
    ''' Only user typing, outside grid loads and row picks, changes the toolbar state.
    ''' </summary>
    Private Sub txID_Change() Handles txID.Change

        If fLoading Then Exit Sub
        CRTBAR1.CR_SetBarra("0001100")

    End Sub
End Class
