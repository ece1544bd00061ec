' Prints a list for the competence set through Compet. When the IMPRIME toolbar button is clicked,
' it loads the movement records for one badge or for the whole company, runs the totals routine
' for each person, shows progress, and then runs a report filtered by competence and by person or
' company. Callers set CodPessoa before the form loads, because Form_Load uses it to pick the
' default option. Form_Load also gives oCadMov its database class and connection, which printing
' needs. SAI closes the form.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports ADODB


Partial Friend Class f77ListaApuraImp
  Inherits VB6Form
  ''' <summary>
  ''' Form_Load replaces this instance with a new one before setting its preview.
  ''' </summary>
  Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
  ''' <summary>
  ''' Indexed by the name suffix, not by fill order: Item(0) is optOpc_000 ("Todos") and Item(1) is
  ''' optOpc_001 ("Seleção Corrente").
  ''' </summary>
  Public optOpc As VB6ControlArray(Of VB6OptionButton)
  Private mVarCodPessoa As Integer
  Public Property CodPessoa() As Integer
    Get
      CodPessoa = mVarCodPessoa
    End Get
    Set(ByVal Value As Integer)
      mVarCodPessoa = Value
    End Set
  End Property

  Private mVarCracha As String = ""
  Public Property Cracha() As String
    Get
      Cracha = mVarCracha
    End Get
    Set(ByVal Value As String)
      mVarCracha = Value
    End Set
  End Property

  Private mVarCompet As String = ""
  ''' <summary>
  ''' Write-only. Printing uses it both for loading movements and in the selection and formula text,
  ''' so it must be set first.
  ''' </summary>
  Public WriteOnly Property Compet() As String
    Set(ByVal Value As String)
      mVarCompet = Value
    End Set
  End Property

  Private oCadMov As New o77CadMovimentoApurado

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()
    InitializeComponents()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub InitializeComponents()
    Me.ObjectIsInitializing = True
    InitializeComponent()
    optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_001, optOpc_000})
    Me.ObjectIsInitializing = False
  End Sub

  Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
    On Error GoTo TrataErro

    Dim Condicao As String = ""
    Dim i, Cont As Short, CodPessoaAnt As Integer
    Dim iMov As Collection = New Collection
    Dim oMov As o77MovimentoApurado
    Dim oQtd, x As Double
    Dim PCent As Short
    Select Case Button.Key
      Case "SAI"
        Unload6(Me)
        Exit Sub
      Case "IMPRIME"

        Me.MousePointer = vbHourglass
        ' Only a non-empty badge narrows loading to that badge. An empty badge loads the whole
        ' company even when the current-selection option is chosen.
        If optOpc.Item(1).Value And mVarCracha <> "" Then
          iMov = oCadMov.CarregaNew(mVarCompet, mVarCracha, "", "", "$[" & HSIS.CodEmpresa & "]", "", "", False)
        Else
          iMov = oCadMov.CarregaNew(mVarCompet, "", "", "", "$[" & HSIS.CodEmpresa & "]", "", "", False)
        End If
        '----------------------------
        'Contabiliza movimentos'
        '----------------------------
        If iMov.Count > 0 Then
          For Each oMov In iMov
            ' With 3 movements each step is 33.33, so Cont 2 gives 66.67, which is stored in the
            ' Short as 67, and Cont 3 gives 100.
            oQtd = 100 / iMov.Count
            Cont = Cont + 1
            ' CodPessoaAnt starts at 0, so the first person is summed. Later people are summed
            ' again only when their CodPessoa differs from the previous record's.
            If CodPessoaAnt <> oMov.CodPessoa Then
              oCadMov.SomaMovimentosNovo(mVarCompet, oMov.CodPessoa, "", "")
              CodPessoaAnt = oMov.CodPessoa
            End If
            x = (Cont * oQtd)
            PCent = x

            ' Caps the percentage if floating-point error pushes the last step above 100.
            If PCent > 100 Then
              PCent = 100
            End If

            ' A True return stops the loop and skips the report entirely.
            If oProgresso.CR_SetProgresso("Preparando Movimentos", PCent) Then
              VisualBasic6_Support.Screen6.MousePointer = vbDefault
              MsgBox6("Processo interrompido!", MsgBoxStyle.Critical, "Geração")
              GoTo LimpaMouse
            End If

          Next

          oProgresso.CR_Termina()

        End If
        '----------------------------
        'FIM contabiliza movimentos
        '----------------------------

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        Condicao = "{CPA_MOVIMENTO_APURADO.Competencia} = " & mVarCompet
        ' The report filters on CodPessoa, while loading filters on Cracha, so the two can narrow
        ' differently.
        If optOpc.Item(1).Value And mVarCodPessoa > 0 Then
          Condicao = Condicao & " and {MATRICULA_EXTERNA.mteCodPessoa} = " & mVarCodPessoa
        Else
          Condicao = Condicao & " and {MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        End If

        'PREENCHE PARAMETROS

        Report1.SelectionFormula = Condicao
        ' Doubling single quotes keeps a company name containing an apostrophe from ending the
        ' formula's string literal.
        Report1.SetFormula("NomEmpr= " & "'" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)
        Report1.SetFormula("Compet= " & "'" & mVarCompet & "'", 2)


        ' A zero UsaRateio selects the plain layout; any other value selects the Lot layout.
        If L_LIB.oRegParam.UsaRateio = 0 Then
          Report1.ReportFileName = CR_f76MontaNomeExterno("ptoListaApuracao.rpt", True, 0)
        Else
          Report1.ReportFileName = CR_f76MontaNomeExterno("ptoListaApuracaoLot.rpt", True, 0)
        End If
        ' On failure, the report manager's own error code and message are shown.
        If Report1.Action(1) = False Then
          i = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
        GoTo LimpaMouse
    End Select
LimpaMouse:
    Me.MousePointer = VBRUN.MousePointerConstants.vbArrow
    Exit Sub
' Any runtime error is shown, then control resumes at LimpaMouse so the pointer is restored.
TrataErro:
    i = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    Resume LimpaMouse
  End Sub
  Private Sub Form_Load() Handles MyBase.Load
    setaHelpContextID(Me)
    CR_s76CenterForm(Me)

    CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
    CRTBAR1.CR_SetBarra("0000001")
    '     -Seta as caracteristicas
    '      - do Objeto Relatorio
    Report1 = New CRRelMgr80.CRGerenciadorRelatorios
    CR_s77SetRPreviewDim(Report1, "Lista de Apuração")
    ' Without a person, only the company-wide option can be chosen.
    If mVarCodPessoa = 0 Then
      optOpc.Item(0).Value = True
      optOpc.Item(1).Enabled = False
    Else
      optOpc.Item(1).Value = True
      optOpc.Item(1).Enabled = True
    End If
    With oCadMov
      .BDClasse = HSIS.BDClasse
      SetaConexao(.BDConexao)
    End With
  End Sub
  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    On Error Resume Next

    Me.MousePointer = vbHourglass
    Me.MousePointer = VBRUN.MousePointerConstants.vbArrow

  End Sub
End Class
