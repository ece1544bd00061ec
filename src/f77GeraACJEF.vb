' Generates ACJEF text files for a date range, one per selected branch. Form_Load links the file
' manager and branch reader to the login connection and fills the branch list. sBuscaArquivo picks
' a base path. cmdGera_Click checks the dates and selection, sets company and dates on oAFDMgr
' once, then calls ACJEFGeraArquivo for each selected branch with a name built from the base path.
' A base path must be chosen before generating; without one, the generate click opens the dialog
' instead.
Imports VB = Microsoft.VisualBasic

Friend Class f77GeraACJEF
    Inherits VBLibrary.VB6Form

    ' Ponteiro de classe

    Private oAFDMgr As New o77AFDGerenciador
    ''' <summary>
    ''' Base path without the ".txt" extension; each branch file adds "_company_branch.txt" to it.
    ''' </summary>
    Private sArquivo As String = ""
    ''' <summary>
    ''' Dates are kept as the formatted text of the inputs, copied only after both pass validation.
    ''' </summary>
    Private dtInicio As String = ""
    Private DtFInal As String = ""
    Private sUsrPrivInd As String = ""
    Private oFilial As New o76Filial

    '--------------------------------
    '--- sBuscaArquivo
    '--------------------------------
    Private Sub sBuscaArquivo()

        ' With CancelError set, cancelling the dialog raises an error that jumps to L0, so
        ' sArquivo and the caption keep their old values and cmdGera stays disabled.
        On Error GoTo L0

        cmdGera.Enabled = False

        With CR77LibConfig.oCmdDialog
            .CancelError = True
            .DialogTitle = "Salva arquivo ACJEF"
            .Filter = "Texto (*.txt)|*.txt"
            ' The default file name is built from the initial date text.
            .FileName = "ACJEF_" & CRLib80.CRBiblioteca.GetTextBoxValue(txDataInicial)
            .ShowSave()
            ' Drops the ".txt" extension, when present, so the company and branch
            ' codes can be added before the extension, e.g. "C:\ACJEF_01012024.txt" becomes
            ' "C:\ACJEF_01012024".
            If LCase(VB.Right(.FileName, 4)) = ".txt" Then .FileName = VB.Left(.FileName, VBLibrary.VB6Methods.Len6(.FileName) - 4)
            sArquivo = .FileName
            lblArquivo.Caption = sArquivo
            cmdGera.Enabled = True
        End With
L0:
    End Sub

    Private Sub cmdBusca_Click() Handles cmdBusca.Click

        sBuscaArquivo()

    End Sub

    Private Sub cmdGera_Click() Handles cmdGera.Click

        Dim iCont As Short

        On Error GoTo L1

        ' With no file chosen, the dialog opens and generation stops; the user must click generate
        ' again.
        If lblArquivo.Caption = "" Then
            cmdBusca_Click()
            Exit Sub
        End If

        If lstFilial.SelCount = 0 Then
            VBLibrary.VB6Methods.MsgBox6("Selecione a filial a ser gerada", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        If Not VBLibrary.VB6Methods.IsDate6(txDataInicial.FormattedText) Then
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txDataInicial.SetFocus()
            Exit Sub
        End If

        If Not VBLibrary.VB6Methods.IsDate6(txDataFinal.FormattedText) Then
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txDataFinal.SetFocus()
            Exit Sub
        End If

        ' Compared as dates, not as text, so the order is correct across months and years.
        If VBLibrary.VB6Methods.CDate6(txDataInicial.FormattedText) > VBLibrary.VB6Methods.CDate6(txDataFinal.FormattedText) Then
            VBLibrary.VB6Methods.MsgBox6("Data inicial deve ser menor ou igual a data final.", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If

        dtInicio = txDataInicial.FormattedText
        DtFInal = txDataFinal.FormattedText

        stBar.Panels.Item(1).Text = "Gerando o arquivo..."

        ' Company and period are set once and shared by every branch file generated below.
        With oAFDMgr
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .DataInicio = dtInicio
            .DataFim = DtFInal
        End With

        For iCont = 0 To lstFilial.ListCount - 1
            If lstFilial.Selected(iCont) Then
                stBar.Panels.Item(1).Text = "Gerando o arquivo Filial " & lstFilial.List(iCont)
                With CR77Lib.oProgresso
                    ' Form_Load writes the branch number as four digits at the start of each item,
                    ' e.g. "0012 - Name", so Left(...,4) gives "0012" and Val gives 12.
                    .CR_iTituloJanela = "Gerando o arquivo Filial " & VB.Val(VB.Left(lstFilial.List(iCont), 4))
                    .CR_iTituloProcesso = "Processando..."
                    .CR_iPermiteInterromper = False
                End With

                ' For base "C:\ACJEF_01012024", company 1 and item "0012 - Name", the file is
                ' "C:\ACJEF_01012024_1_0012.txt" and the branch is passed as 12.
                oAFDMgr.ACJEFGeraArquivo(sArquivo & "_" & CR77LibLogin.HSIS.CodEmpresa & "_" & VB.Left(lstFilial.List(iCont), 4) & ".txt", CShort(VB.Val(VB.Left(lstFilial.List(iCont), 4))))
                CR77Lib.oProgresso.CR_Termina()
            End If
        Next

        stBar.Panels.Item(1).Text = "Geração concluída com sucesso!"

L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
' Any error shows a message, closes the progress window and resumes at L0; branches after the
' failing one are not generated.
L1:
        CR77Lib.CR_s77ExibeMsg(Err(), "Processamento")
        CR77Lib.oProgresso.CR_Termina()
        stBar.Panels.Item(1).Text = "Geração interrompida por erro!"
        Resume L0
        Resume

    End Sub

    ''' <summary>
    ''' Selects every branch; the list is hidden during the loop and shown again after it.
    ''' </summary>
    Private Sub Command3_Click() Handles Command3.Click
        Dim iCont As Short

        lstFilial.Visible = False
        For iCont = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(iCont) = True
        Next
        lstFilial.Visible = True

    End Sub

    ''' <summary>
    ''' Clears every branch selection, using the same hide and show steps as Command3.
    ''' </summary>
    Private Sub Command4_Click() Handles Command4.Click
        Dim iCont As Short

        lstFilial.Visible = False
        For iCont = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(iCont) = False
        Next
        lstFilial.Visible = True

    End Sub

    Private Sub CRDater1_Click() Handles CRDater1.Click
        txDataInicial.Text = CRDater1.Data
    End Sub

    Private Sub CRDater2_Click() Handles CRDater2.Click
        txDataFinal.Text = CRDater2.Data
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo L1
        ' Only the "SAI" button is handled; any other key does nothing.
        If Button.Key = "SAI" Then
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If

L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
L1:
        CR77Lib.CR_s77ExibeMsg(Err(), "Operação")
        Resume L0

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        CR77Lib.CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = L_LIB.A_Priv.GERAACJEF

        '+ Aplica direitos sobre esta Opção

        CRTBAR1.CR_SetBarra("0000000")

        ' The manager takes its database class and connection from the login session.
        With oAFDMgr
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oFilial
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            ' Only enabled branches of the current company are read; the loop adds records until
            ' Retorno is nonzero, so an empty set leaves the list empty.
            .Habilitado = 1
            .TotalSet = True
            .MontaSet()

            lstFilial.Clear()
            Do Until oFilial.Retorno <> 0
                lstFilial.AddItem(VBLibrary.VB6Methods.Format6(.NroFilial, "0000") & " - " & .NomeFilial)
                .LeProximo()
            Loop

        End With

    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Teardown errors are ignored; clearing My.Forms.f77GeraACJEF makes a later access create
        ' a fresh form.
        On Error Resume Next
        CR77Lib.CR_s77SetLeftPos(Me, 1)
        oAFDMgr = Nothing
        My.Forms.f77GeraACJEF = Nothing

    End Sub

End Class
