''' <summary>
''' Imports badge assignments from a semicolon-delimited text file picked through the common dialog,
''' whose path is kept in lblArquivo and read by the import button. The import reads the file twice.
''' A first pass only counts lines and checks that each has nine fields, cancelling everything if
''' any does not. A second pass creates missing badges, updates each person, adds a schedule history
''' entry and can move schedule detail rows to the new badge. Problems go to a text log through
''' oResumo, and Form_Load must bind the three cadastro objects to the database before any import
''' runs.
''' </summary>
Friend Class f77ImportaCracha
    Inherits VBLibrary.VB6Form
    Private oCadCrc As New o77CadCracha
    Private oCadPes As New o77CadPessoa
    ''' <summary>
    ''' A single history object is reused for every imported line, and each iteration overwrites its
    ''' properties before saving it.
    ''' </summary>
    Private oHistHr As New o77HistoricoHorario
    Private oCadHistHr As New o77CadHistoricoHorario
    ''' <summary>
    ''' Created anew on each import, it collects log lines and displays them as a text summary.
    ''' </summary>
    Private oResumo As CRResMgr80.CRGerenciadorResumos

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub cmdArqOrigem_Click() Handles cmdArqOrigem.Click
        On Error GoTo TrataErro
        With CR77LibConfig.oCmdDialog

            ' With CancelError on, closing the dialog without a file raises an error that jumps to
            ' TrataErro instead of returning.
            .CancelError = True
            .DialogTitle = "Arquivo importação dos crachas"
            .Filter = "Texto (*.txt)|*.txt"
            .ShowOpen()
            ' The full path in this caption is the only input cmdImporta reads, and an empty
            ' caption blocks the import.
            lblArquivo.Caption = .FileName
            Dim sTitulo As String = .FileTitle
        End With

        Exit Sub
TrataErro:
        ' Error 32755 is the cancel raised by the dialog, so cancelling stays silent while other
        ' errors are shown.
        If Err.Number <> 32755 Then
            Call CR77Lib.CR_s77ExibeMsg(Err, "ImportaCracha")
        End If
    End Sub

    Private Sub cmdImporta_Click() Handles cmdImporta.Click
        On Error GoTo TrataErro
        Dim oCrachaPto As o77Cracha
        Dim oPessoaPto As o77PessoaPto
        Dim nArqEntrada As Short
        Dim nTotRegs As Integer
        Dim nContCodigo As Integer
        Dim fPerc As Single
        Dim sArquivo As String
        Dim aCamposCracha() As String
        Dim strsql As String
        Dim sVinculo As String = ""
        Dim sCracha1 As String = ""
        If lblArquivo.Caption = "" Then
            VBLibrary.VB6Methods.MsgBox6("Informe o arquivo a ser importado", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        nArqEntrada = VBLibrary.VB6FileMethods.FreeFile6()
        VBLibrary.VB6FileMethods.FileOpen6(nArqEntrada, (lblArquivo.Caption), OpenMode.Input)

        ' The log name is ImpCrachaLog_ plus today's date as DDMMYYYY, so imports on the same day
        ' share one name.
        oResumo = New CRResMgr80.CRGerenciadorResumos
        With oResumo
            .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
            .CR_NomeArquivo = "ImpCrachaLog_" & VBLibrary.VB6Methods.Format6(Today, "DDMMYYYY")
            .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.CR_RESFORMATTXT
            .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
        End With
        nTotRegs = 0
        Dim bErro As Boolean = False
        ' The first pass writes nothing, so a bad line leaves the database untouched.
        Do While VBLibrary.VB6FileMethods.EOF6(nArqEntrada) = False
            nTotRegs = nTotRegs + 1
            nContCodigo = nContCodigo + 1
            ' No total is known yet, so the progress value cycles: it climbs to 100, and the next
            ' step resets it to 0.
            If nContCodigo > 100 Then
                nContCodigo = 0
            End If

            sArquivo = VBLibrary.VB6FileMethods.FileLineInput6((nArqEntrada))
            Call CR77Lib.oProgresso.CR_SetProgresso("Contagem/Validação de Registros", CShort((nContCodigo * 1)))
            aCamposCracha = VBLibrary.VB6Methods.Split6(sArquivo, ";")
            ' Nine fields give UBound 8. A line such as "a;b" gives 1 and is logged, and a
            ' trailing semicolon also adds a field.
            If VBLibrary.VB6ArrayMethods.UBound6(aCamposCracha) <> 8 Then
                oResumo.CR_GravaTexto("Layout incorreto linha " & nTotRegs)
                bErro = True
            End If
        Loop

        ' Any layout error cancels the whole import. The summary is shown and the sub exits before
        ' the completion message.
        If bErro Then
            oResumo.CR_GravaTexto("Nenhum crachá importado.")
            oResumo.CR_GravaTexto("Processo cancelado por inconsistências no arquivo!")
            With oResumo
                .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
                .CR_NomeArquivo = "ImpCrachaLog_" & VBLibrary.VB6Methods.Format6(Today, "DDMMYYYY")
                .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.CR_RESFORMATTXT
                .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
                .CR_Titulo = "Log da Importação dos Crachás"
                .CR_MostraTitTBar = CR77LibLogin.HSIS.MostraTituloTBar
                .CR_ExibeResumo(True)
            End With
            VBLibrary.VB6FileMethods.FileClose6(nArqEntrada)
            CR77Lib.oProgresso.CR_Termina()
            Exit Sub
        Else
            VBLibrary.VB6FileMethods.FileClose6(nArqEntrada)
            fPerc = 100 / nTotRegs
            nContCodigo = 0
            nArqEntrada = VBLibrary.VB6FileMethods.FreeFile6()
            VBLibrary.VB6FileMethods.FileOpen6(nArqEntrada, (lblArquivo.Caption), OpenMode.Input)

            If nTotRegs > 0 Then
                ' The file is reopened from its start for the write pass, and each line advances
                ' the bar by 100/nTotRegs. For example, 4 lines give 25, 50, 75 and 100.
                fPerc = 100 / nTotRegs
            End If
            Do While VBLibrary.VB6FileMethods.EOF6(nArqEntrada) = False
                sArquivo = VBLibrary.VB6FileMethods.FileLineInput6((nArqEntrada))
                nContCodigo = nContCodigo + 1
                CR77Lib.oProgresso.CR_iTituloProcesso = "Importação de Crachás " & nContCodigo & "/" & nTotRegs
                Call CR77Lib.oProgresso.CR_SetProgresso("", CShort((nContCodigo * fPerc)))
                aCamposCracha = VBLibrary.VB6Methods.Split6(sArquivo, ";")

                oCrachaPto = New o77Cracha
                ' Field 8 is the badge code, and a new badge is created with Digito 0, Habilitado
                ' 1 and Via 1.
                oCrachaPto.Codigo = Trim((aCamposCracha(8)))
                oCrachaPto.Digito = 0
                oCrachaPto.Habilitado = 1
                oCrachaPto.Via = 1
                ' An existing badge is reused unless CrachaEmUso reports it taken, in which case
                ' the line is logged and skipped entirely. A missing badge is created and audited.
                If oCadCrc.BuscaChave(oCrachaPto.Codigo) Then
                    If oCadCrc.CrachaEmUso(oCrachaPto.Codigo, oCrachaPto.Codigo) Then
                        oResumo.CR_GravaTexto("Erro linha " & nContCodigo & " Crachá em uso: " & oCrachaPto.Codigo)
                        bErro = True
                        Continue Do
                    End If
                Else
                    oCadCrc.Inclui(oCrachaPto)
                    CR77Lib.oAudit.CR_Registra("Cad. Crachá/Inclui/Código: " & oCrachaPto.Codigo)
                End If

                oPessoaPto = New o77PessoaPto
                sVinculo = CR77Lib.oModObj.CR_f77GetAgrupMatr(Trim((aCamposCracha(3))))
                ' Fields 0 to 3 are company, branch, registration and person type, as the log text
                ' shows, and the branch is passed as 0 when P_InsNumMatr is 1. Final argument 2
                ' returns the person code, and -1 means no match.
                oPessoaPto.CodPessoa = CR77Lib.oModObj.CR_fGetMatrOuPessoa(Trim((aCamposCracha(0))), If(CR77Lib.P_InsNumMatr = 1, 0, Trim((aCamposCracha(1)))), sVinculo, 0, Trim((aCamposCracha(2))), 1, 2)
                ' An unmatched person is logged, but a badge created above for this line stays.
                If oPessoaPto.CodPessoa = -1 Then
                    oResumo.CR_GravaTexto("Erro linha " & nContCodigo & " Colaborador não encontrado, Empresa: " & Trim((aCamposCracha(0))) & " Matricula: " & Trim((aCamposCracha(2))) & " Filial: " & Trim((aCamposCracha(1))) & " Tipo de Pessoa: " & Trim((aCamposCracha(3))))
                    bErro = True
                Else
                    ' The same lookup with final argument 1 returns the registration.
                    oPessoaPto.Matricula = CR77Lib.oModObj.CR_fGetMatrOuPessoa(Trim((aCamposCracha(0))), If(CR77Lib.P_InsNumMatr = 1, 0, Trim((aCamposCracha(1)))), sVinculo, 0, Trim((aCamposCracha(2))), 1, 1)
                    ' Fields 4 to 7 are copied as trimmed text.
                    oPessoaPto.VIP = Trim((aCamposCracha(4)))
                    oPessoaPto.TipoMarcacao = Trim((aCamposCracha(5)))
                    oPessoaPto.MarcaIntervalo = Trim((aCamposCracha(6)))
                    oPessoaPto.TipoHorario = Trim((aCamposCracha(7)))
                    oPessoaPto.Cracha = Trim((aCamposCracha(8)))
                    ' This is read before Salva, so sCracha1 holds the person's previous badge,
                    ' which the schedule move below needs.
                    sCracha1 = oCadPes.GetCracha(oPessoaPto.CodPessoa)
                    oCadPes.Salva(oPessoaPto)
                    CR77Lib.oAudit.CR_Registra("Cad. Pessoal(ponto)/Inclui/Matricula: " & oPessoaPto.Matricula)
                    ' Each imported person gets one history entry dated today. TipoHorario goes
                    ' through Val, so empty or non-numeric text becomes 0.
                    With oHistHr
                        .CodPessoa = oPessoaPto.CodPessoa
                        .DataAlteracao = VBLibrary.VB6Methods.Format6(Today, "dd/mm/yyyy")
                        .CodHorario = CR77Lib.oModObj.CR_f76GetCodHorario(.CodPessoa)
                        .Observacao = "Horário da Importação"
                        .TipoHorario = Val(oPessoaPto.TipoHorario & "")
                    End With
                    oCadHistHr.Inclui(oHistHr)
                    CR77Lib.oAudit.CR_Registra("Hist.Horário/Importação/Inclui/Matricula: " & oPessoaPto.Matricula)
                    ' Only when chkEscala is ticked do schedule detail rows follow the person to
                    ' the new badge.
                    If chkEscala.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                        strsql = "select * from CPA_ESCALA_DETALHE where Cracha=" & "'" & Replace(sCracha1, "'", "''") & "'"
                        ' Rows are only moved when the old badge has schedule detail rows and
                        ' differs from the new badge.
                        Dim rsEscala As Object = CR77LibLogin.HSIS.BDConexao.Execute(strsql, , 0)
                        Dim bTemEscala As Boolean = (rsEscala.EOF = False)
                        ' The recordset is only probed for a first row and is closed before
                        ' further statements run.
                        rsEscala.Close()
                        If bTemEscala AndAlso sCracha1 <> oPessoaPto.Cracha Then
                            ' Copy then delete: rows are inserted under the new badge with every
                            ' other column kept, and then the old badge's rows are removed. Single
                            ' quotes are doubled so badge values stay inside the SQL literals.
                            strsql = "Insert into CPA_ESCALA_DETALHE (CodEmpresa,Competencia,CodLotacao,CodHorario,Cracha,DataEscalada,Cumprida) "
                            strsql = strsql & " select CodEmpresa,Competencia,CodLotacao,CodHorario,'" & Replace(oPessoaPto.Cracha, "'", "''") & "',DataEscalada,Cumprida"
                            strsql = strsql & " from CPA_ESCALA_DETALHE where Cracha = '" & Replace(sCracha1, "'", "''") & "'"
                            'gravar novo cracha
                            CR77LibLogin.HSIS.BDConexao.Execute(strsql)
                            'apagar registros com o cracha antigo
                            strsql = "Delete from CPA_ESCALA_DETALHE where Cracha = '" & Replace(sCracha1, "'", "''") & "'"
                            CR77LibLogin.HSIS.BDConexao.Execute(strsql)
                        End If
                    End If

                End If

            Loop
            ' The log appears only when a line was skipped or unmatched, and the completion
            ' message follows either way.
            If bErro Then
                With oResumo
                    .CR_DirTemp = CR77LibLogin.HSIS.DiretorioTemp
                    .CR_NomeArquivo = "ImpCrachaLog_" & VBLibrary.VB6Methods.Format6(Today, "DDMMYYYY")
                    .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.CR_RESFORMATTXT
                    .CR_NroEstacao = CR77LibLogin.HSIS.NroEstacao
                    .CR_Titulo = "Log da Importação dos Crachás"
                    .CR_MostraTitTBar = CR77LibLogin.HSIS.MostraTituloTBar
                    .CR_ExibeResumo(True)
                End With
            End If
        End If

' Both the normal path and the error handler reach this point, so the file is closed and the
' progress window ended in each case.
Resume_Proximo:
        VBLibrary.VB6FileMethods.FileClose6((nArqEntrada))
        CR77Lib.oProgresso.CR_Termina()

        oCrachaPto = Nothing
        VBLibrary.VB6Methods.MsgBox6("Importação Concluída", MsgBoxStyle.Information, "AVISO")
        Exit Sub
TrataErro:
        ' Erl adds the position of the failing statement to the message. Execution then resumes at
        ' cleanup, which also shows the completion message.
        Call CR77Lib.CR_s77ExibeMsg(Err, "Importação Lin.: " & CStr(Erl()))
        Resume Resume_Proximo
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim Botao As String
        On Error GoTo TrataErro
        Botao = Button.Key
        ' Only the SAI key is handled, and it unloads the form. Any other key just resets the
        ' mouse pointer.
        Select Case Botao
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
        End Select
Resume_Proximo:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
TrataErro:
        Call CR77Lib.CR_s77ExibeMsg(Err(), "Operação")
        Resume Resume_Proximo
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        Call CR77Lib.CR_s77SetLeftPos(Me)
        CRTBAR1.CR_SetBarra("0000000")

        ' Each cadastro object gets the database class and a connection here. oHistHr needs
        ' neither because oCadHistHr saves it.
        With oCadCrc
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadPes
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.BDConexao)
        End With

        With oCadHistHr
            .BDClasse = CR77LibLogin.HSIS.BDClasse
            Call CR77LibLogin.SetaConexao(.BDConexao)
        End With

    End Sub

End Class
