''' <summary>
''' Lets the user start and stop an external server program. Form_Load reads the server folder from
''' the first line of Bin\CONFIG.TXT under HSIS.DiretorioRoot and appends \PtoSvr81.exe to build the
''' launch path. It then asks CR_f76Executando about CT_SERVIDOR to set the initial status. The
''' start and stop handlers share the fExecutando flag, and keep lblStatus and the two buttons in
''' step with it.
''' </summary>
Friend Class f77IniciaServidor
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' The same text is given to both the running check at load and CR_sFechaModulo, so the two
    ''' must match.
    ''' </summary>
    Private Const CT_SERVIDOR As String = "Humanus(r) - Servidor de Ponto Eletrônico"

    ''' <summary>
    ''' True only after a successful Shell, or when the check at load reports the server as running.
    ''' </summary>
    Private fExecutando As Boolean
    Private sServidor As String = ""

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

    Private Sub cmdInicia_Click() Handles cmdInicia.Click
        On Error Resume Next

        ' Guard so a repeated click cannot launch a second copy while the flag is set.
        If Not fExecutando Then
            Shell((sServidor), AppWinStyle.NormalFocus)
            ' Under Resume Next a failed Shell, such as a missing executable, leaves Err set. The
            ' message is shown and the stopped state is kept.
            If Err.Number <> 0 Then Call CR_s77ExibeMsg(Err, "Operação") : Exit Sub
            lblStatus.Caption = "EXECUTANDO"
            cmdInicia.Enabled = False
            cmdPara.Enabled = True
            fExecutando = True
        End If

    End Sub

    Private Sub cmdPara_Click() Handles cmdPara.Click
        On Error Resume Next

        Call CR_sFechaModulo((CT_SERVIDOR))
        ' On a close error the status, buttons and flag stay as running.
        If Err.Number <> 0 Then Call CR_s77ExibeMsg(Err, "Operação") : Exit Sub
        lblStatus.Caption = "PARADO"
        cmdInicia.Enabled = True
        cmdPara.Enabled = False
        fExecutando = False

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo L1

        If Button.Key = "SAI" Then
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If

L0:
        ' Reached after any button other than SAI, and after an error message through Resume L0.
        Me.MousePointer = 1

        Exit Sub
L1:
        Call CR_s77ExibeMsg(Err, "Operação")
        Resume L0
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        'Carrega em memória o apontador para o Help do Programa
        'a chave <AOP_PTOXX> deve existir na CR77Login
        Call setaHelpContextID(Me)

        On Error GoTo Trata_Erro

        Dim Loop_Renamed As Short 'variável que será usada no contator e mensagens
        Dim sPath As String

        sPath = ""

        Me.Icon = FMDI.Icon
        Call CR_s77SetLeftPos(Me, 0)

        'Seta o Menu para habilitar os botões
        CRTBAR1.CR_SetBarra("0000001")

        'Indica que o servidor não está executando
        fExecutando = False

        '***Recuperar o Path do Servidor
        Loop_Renamed = VBLibrary.VB6FileMethods.FreeFile6(0)
        VBLibrary.VB6FileMethods.FileOpen6(Loop_Renamed, HSIS.DiretorioRoot & "Bin\CONFIG.TXT", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        ' Only the first line is used as the folder; any further lines are ignored.
        sPath = VBLibrary.VB6FileMethods.FileLineInput6(Loop_Renamed) 'Ler o PATH do servido da primeira linha

        ' Example: a first line of C:\Svr gives C:\Svr\PtoSvr81.exe. The label also supplies
        ' sServidor.
        lblServerPath.Caption = sPath & "\PtoSvr81.exe"
        sServidor = lblServerPath.Caption
        VBLibrary.VB6FileMethods.FileClose6(Loop_Renamed) 'fecha arquivo config.txt

        '08/02/2007 - Alterado o Cr_f76verificaExecucao para cr_f76Executando
        '             para ficar no padrão dos demais form's.
        If CR_f76Executando((CT_SERVIDOR)) Then
            lblStatus.Caption = "EXECUTANDO"
            cmdInicia.Enabled = False
            cmdPara.Enabled = True
            fExecutando = True
        Else
            lblStatus.Caption = "PARADO"
            cmdInicia.Enabled = True
            cmdPara.Enabled = False
        End If


        Exit Sub
Trata_Erro:
        Call CR_s77ExibeMsg(Err, "Carga da Tela")
        ' The handle is nonzero once FreeFile6 has returned one, so an error before that point
        ' skips the close.
        If Loop_Renamed <> 0 Then VBLibrary.VB6FileMethods.FileClose6(Loop_Renamed)
        Exit Sub
        Resume
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Call CR_s77SetLeftPos(Me, 1)
    End Sub

End Class
