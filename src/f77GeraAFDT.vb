' Lets the user choose a base save path, a date range and one or more branches, then writes one
' text file per selected branch through the shared o77AFDGerenciador. Form_Load binds the manager
' and the branch reader to the database and fills lstFilial with enabled branches. sBuscaArquivo
' stores the base path and turns on the Generate button. cmdGera_Click checks the inputs, passes
' the dates to the manager and calls AFDTGeraArquivo once for each selected branch. Any error
' there stops the rest of the run.
Imports VBLibrary

Partial Friend Class f77GeraAFDT
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Shared manager. It gets its class and connection in Form_Load and its date range in
    ''' cmdGera_Click, and is released on unload.
    ''' </summary>
    Dim oAFDMgr As New o77AFDGerenciador
    ''' <summary>
    ''' Base path without the ".txt" extension. It stays empty until a save dialog completes.
    ''' </summary>
    Dim sArquivo As String = ""
    Dim dtInicio As String = ""
    Dim DtFInal As String = ""
    Dim sUsrPrivInd As String = ""
    Dim oFilial As New o76Filial

    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        sBuscaArquivo()
    End Sub

    Private Sub cmdGera_Click() Handles cmdGera.Click
        Dim z As Integer
        On Error GoTo L1

        ' An empty caption means no path has been chosen yet. The save dialog opens instead, and
        ' the user must press Generate again.
        If lblArquivo.Caption = "" Then
            cmdBusca_Click()
            Exit Sub
        End If

        If lstFilial.SelCount = 0 Then
            Call oErr.CR_ExibeErros(577, "", vbCritical, "Crítica", 1)
            Exit Sub
        End If

        If Not VB6Methods.IsDate6(txDataInicial.FormattedText) Then
            Call oErr.CR_Msg(22, vbCritical, "Crítica")
            Call txDataInicial.SetFocus()
            Exit Sub
        End If
        If Not VB6Methods.IsDate6(txDataFinal.FormattedText) Then
            Call oErr.CR_Msg(22, vbCritical, "Crítica")
            Call txDataFinal.SetFocus()
            Exit Sub
        End If
        ' Equal start and end dates are accepted. Only a start date later than the end date is
        ' rejected.
        If VB6Methods.CDate6(txDataInicial.FormattedText) > VB6Methods.CDate6(txDataFinal.FormattedText) Then
            VB6Methods.MsgBox6("Data inicial deve ser menor ou igual a data final.", vbInformation, "AVISO")
            Exit Sub
        End If

        dtInicio = txDataInicial.FormattedText
        DtFInal = txDataFinal.FormattedText

        With oAFDMgr
            .DataInicio = dtInicio
            .DataFim = DtFInal
        End With

        ' Each list entry begins with the four-digit, zero-padded branch number written in
        ' Form_Load. For "0012 - Centro", "0012" goes into the file name and the short value 12
        ' goes to the manager.
        For z = 0 To lstFilial.ListCount - 1
            If lstFilial.Selected(z) Then
                stBar.Panels.Item(1).Text = "Gerando o arquivo Filial " & lstFilial.List(z)
                With oProgresso
                    ' Val drops the leading zeros, so the window title shows 12 rather than 0012.
                    .CR_iTituloJanela = "Gerando o arquivo Filial " & Val(Strings.Left(lstFilial.List(z), 4))
                    .CR_iTituloProcesso = "Processando..."
                    .CR_iPermiteInterromper = False
                End With
                ' With base "C:\AFD-T" and company 5, branch "0012" is written to
                ' "C:\AFD-T_5_0012.txt".
                oAFDMgr.AFDTGeraArquivo(sArquivo & "_" & HSIS.CodEmpresa & "_" & Strings.Left(lstFilial.List(z), 4) & ".txt", CShort(Val(Strings.Left(lstFilial.List(z), 4))))
                Call oProgresso.CR_Termina()
            End If
        Next

        stBar.Panels.Item(1).Text = "Geração concluída com sucesso!"

L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

' Reached on any error during validation or generation. The remaining branches are skipped, the
' progress window is closed, and Resume L0 restores the arrow cursor.
L1:
        Call CR_s77ExibeMsg(Err, "Processamento")
        Call oProgresso.CR_Termina()
        stBar.Panels.Item(1).Text = "Geração interrompida por erro!"
        Resume L0
    End Sub

    ''' <summary>
    ''' Selects every branch in the list.
    ''' </summary>
    Private Sub Command3_Click() Handles Command3.Click
        Dim X As Int16
        lstFilial.Visible = False
        For X = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(X) = True
        Next
        lstFilial.Visible = True
    End Sub

    ''' <summary>
    ''' Clears the selection on every branch.
    ''' </summary>
    Private Sub Command4_Click() Handles Command4.Click
        Dim X As Int16
        lstFilial.Visible = False
        For X = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(X) = False
        Next
        lstFilial.Visible = True
    End Sub

    Private Sub CRDater1_Click() Handles CRDater1.Click
        txDataInicial.Text = CRDater1.Data
    End Sub

    Private Sub CRDater2_Click() Handles CRDater2.Click
        txDataFinal.Text = CRDater2.Data
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button) Handles CRTBAR1.Clicado
        On Error GoTo L1

        ' Only the "SAI" key is handled, and it closes the form. Other buttons fall through with
        ' no effect.
        Select Case Button.Key
            Case "SAI"
                Call VB6Methods.Unload6(Me)
                Exit Sub
        End Select

L0:
        MousePointer = VBRUN.MousePointerConstants.vbArrow
        Exit Sub

L1:
        Call CR_s77ExibeMsg(Err, "Operação")
        Resume L0
        Resume
    End Sub

    Private Sub sBuscaArquivo()

        ' With CancelError set, cancelling the dialog raises an error that jumps to L0. This
        ' leaves cmdGera disabled and sArquivo unchanged.
        On Error GoTo L0
        cmdGera.Enabled = False

        With oCmdDialog
            .CancelError = True
            .DialogTitle = "Salva arquivo AFDT"
            .Filter = "Texto (*.txt)|*.txt"
            ' The suggested name is built from the current start-date field.
            .FileName = "AFD-T_" & CRLib80.CRBiblioteca.GetTextBoxValue(txDataInicial)
            .ShowSave()
            ' Drops the ".txt" extension when present, so each branch file can add
            ' its own suffix. For example, "AFD-T.txt" becomes "AFD-T", and branch "0012" later
            ' gets "AFD-T_<company>_0012.txt".
            If .FileName.EndsWith(".txt", StringComparison.OrdinalIgnoreCase) Then .FileName = Strings.Left(.FileName, VB6Methods.Len6(.FileName) - 4)
            sArquivo = .FileName
            lblArquivo.Caption = sArquivo
            cmdGera.Enabled = True
        End With

L0:
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Call CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = L_LIB.A_Priv.GERARQAFDT

        Call CRTBAR1.CR_SetBarra("0000000")

        With oAFDMgr
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            Call SetaConexao(.BDConexao)
        End With

        With oFilial
            Call SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
            .CodEmpresa = HSIS.CodEmpresa
            .Habilitado = 1
            .TotalSet = True
            .MontaSet()
            lstFilial.Clear()
            ' Retorno equals 0 while a branch record has been read. Each record is formatted as
            ' "NNNN - name", which cmdGera_Click depends on.
            While oFilial.Retorno = 0
                lstFilial.AddItem(VB6Methods.Format6(.NroFilial, "0000", 0, 0) & " - " & .NomeFilial, -1)
                .LeProximo()
            End While
        End With
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Call CR_s77SetLeftPos(Me, 1)
        ' Releases the manager when the form closes. Errors during unload are ignored.
        oAFDMgr = Nothing
    End Sub

    Private Sub Label4_Click() Handles Label4.Click

    End Sub
End Class
