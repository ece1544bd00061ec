' A form that fills a badge register either with a range of consecutive numbers or with one badge
' per registration number, and that clears the register wholly or by range. The range comes from
' the start and count boxes: CriticaIntervalo checks them, stores the bounds in CrachaInicial and
' CrachaFinal, and shows them in the labels. Both buttons validate through it before they read
' those fields. Form_Load must run first, because it gives the registers their class and
' connection and fills the default start and count. Generation shows a progress window that the
' user can interrupt, and can optionally undo the badges it has written.
Option Strict Off
Option Explicit On
Imports CR80LibConexao.CR77LibLogin
Imports VBLibrary.VB6Methods

Friend Class f77GeradorCrachas
	Inherits VBLibrary.VB6Form
	'--- objetos
	Private oCadPes As New o77CadPessoa
	''' <summary>
	''' Badge register used to check for existing badges, insert new ones, check which are in use
	''' and clear them.
	''' </summary>
	Private oCadCrc As New o77CadCracha
	''' <summary>
	''' Set by CriticaIntervalo, which both buttons call before reading them, and set to 0 by the
	''' registration-based generation.
	''' </summary>
	Private CrachaInicial As Integer
	''' <summary>
	''' Last number of the range, inclusive; CriticaIntervalo caps it at Integer.MaxValue.
	''' </summary>
	Private CrachaFinal As Integer
	Private sUsrPrivInd As String = ""
	
    ''' <summary>
    ''' When checked, the range boxes are cleared and disabled and both option groups are held at
    ''' option 0 (the whole register). Unchecking restores start 1 and a count equal to the number
    ''' of active people.
    ''' </summary>
    Private Sub chkCrachaSegueMatricula_Click() Handles chkCrachaSegueMatricula.Click
        If chkCrachaSegueMatricula.Value = 1 Then
            Label1.Enabled = False
            Label8.Enabled = False
            txNroInicial.Enabled = False
            txNroCrachas.Enabled = False
            txNroInicial.Text = ""
            txNroCrachas.Text = ""
            optGeracao(0).Value = True
            optLimpeza(0).Value = True
            optGeracao(1).Enabled = False
            optLimpeza(1).Enabled = False

            Label5.Caption = "Essa opção somente executa se as Matrículas forem globais."
        Else
            Label1.Enabled = True
            Label8.Enabled = True
            txNroInicial.Enabled = True
            txNroCrachas.Enabled = True
            txNroInicial.Text = CStr(1)
            txNroCrachas.Text = lblNroPessoas.Caption
            optGeracao(1).Enabled = True
            optLimpeza(1).Enabled = True
            Label5.Caption = "Por padrão, a rotina gera os 50 primeiros Crachás."
        End If
    End Sub

    Private Sub cmdGera_Click() Handles cmdGera.Click
        Dim oCache As o77Cracha
        Dim i As Long
        Dim fator As Double
        Dim percent As Integer
        Dim oRs As ADODB.Recordset
        Dim vMatriculas As List(Of String) = Nothing
        Dim lPrimeiro As Long
        Dim lUltimo As Long
        
        On Error GoTo Erro
        
        ' In range mode, option 0 refuses if the unfiltered load finds any badge, while option 1
        ' refuses only if badges already exist inside the chosen range.
        If chkCrachaSegueMatricula.Value = 0 Then
            If Not CriticaIntervalo Then Exit Sub
            
            If optGeracao(0).Value Then
                oCadCrc.Carrega("")
                
                If oCadCrc.Crachas.Count > 0 Then
                    oErr.CR_ExibeErros(971, "", 16, "Crítica", 1)
                    Exit Sub
                End If
            Else
                oCadCrc.CarregaIntervalo(CrachaInicial, CrachaFinal)
                
                If oCadCrc.Crachas.Count > 0 Then
                    oErr.CR_ExibeErros(971, "", 16, "Crítica", 1)
                    Exit Sub
                End If
            End If
            lPrimeiro = CrachaInicial
            lUltimo = CrachaFinal
        Else
            If Not oCadCrc.MatriculaGlobal Then
                MsgBox6("Operação impossível pois as Matrículas não são Globais. ", MsgBoxStyle.Critical, "Crítica")
                Exit Sub
            End If
            
            ' This box forces option 0, so the whole register must be empty, and 0 to 0 (the whole
            ' register) is the range an interrupted generation removes.
            oCadCrc.Carrega("")
            If oCadCrc.Crachas.Count > 0 Then
                oErr.CR_ExibeErros(971, "", 16, "Crítica", 1)
                Exit Sub
            End If
            CrachaInicial = 0
            CrachaFinal = 0
            
            ' One badge for each registration number of the active people (as counted in
            ' lblNroPessoas); the loop runs over their positions in the list.
            vMatriculas = New List(Of String)
            ' Ordering by length and then by value puts digit strings in numeric order, so "9"
            ' comes before "10". Rows with status '3' are left out.
            oRs = fBDAbre(oCadCrc.BDConexao, "SELECT DISTINCT mteNroMatrExterno FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteUltSituacao <> '3' ORDER BY LENGTH(mteNroMatrExterno), mteNroMatrExterno", HSIS.CodEmpresa)
            Do While Not oRs.EOF
                ' Concatenating with "" turns a database null into an empty string before Trim.
                vMatriculas.Add(Trim("" & oRs.Fields("mteNroMatrExterno").Value))
                oRs.MoveNext()
            Loop
            oRs.Close()
            lPrimeiro = 1
            ' With no rows, lUltimo is 0, fator becomes a Double division by zero with no
            ' exception, the loop never runs and no badge is written.
            lUltimo = vMatriculas.Count
        End If
        
        With oProgresso
            ' The loop treats a True return from CR_SetProgresso as the user's request to stop.
            .CR_iPermiteInterromper = True
            .CR_iTituloJanela = "Geração de Crachás"
            .CR_iTituloProcesso = "Gerando..."
        End With
        
        ' Progress is the position of i in the range times fator. For 200 badges, fator is 0.5,
        ' so the 100th badge shows 50%.
        fator = 100 / (lUltimo - lPrimeiro + 1)
        
        For i = lPrimeiro To lUltimo
            oCache = New o77Cracha
            ' In range mode the code is the number itself; otherwise it is the registration at
            ' position i, since the list index is zero-based. Every badge gets the same fixed
            ' values for Digito, Habilitado and Via.
            oCache.Codigo = If(vMatriculas Is Nothing, CStr(i), vMatriculas(i - 1))
            oCache.Digito = 0
            oCache.Habilitado = 1
            oCache.Via = 1
            oCadCrc.Inclui(oCache)
            
            ' Rounding can take the value past 100 before the loop ends, so the value is held
            ' at 100.
            percent = If((i - lPrimeiro + 1) * fator > 100.0, 100, (i - lPrimeiro + 1) * fator)
            If percent > 100 Then percent = 100
            
            ' In registration mode the caption shows the position in the list, not the
            ' registration number.
            If oProgresso.CR_SetProgresso("Gravando crachá: " & CStr(i), percent) Then
                oErr.CR_ExibeErros(952, "", 16, "Geração", 1)
                If chkInterrupcao.Value = System.Windows.Forms.CheckState.Checked Then
                    ' Badges written before the stop are removed only when chkInterrupcao is
                    ' checked; otherwise they stay in the register.
                    oCadCrc.LimpaCadastro(CrachaInicial, CrachaFinal)
                End If
                Exit For
            End If
            
            ' Lets the progress window process the interrupt click between inserts.
            DoEvents6()
        Next i
        
' Both the normal end and the error path, through Resume Fim, close the progress window here.
Fim:
        oProgresso.CR_Termina()
        
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        
        Exit Sub
        
Erro: 
        CR_s77ExibeMsg(Err, "Geração")
        Resume Fim
    End Sub
	
    ''' <summary>
    ''' Option 0 clears the whole register and option 1 clears the validated range. Either way
    ''' nothing is removed if any badge in that scope is in use, and the user must confirm first.
    ''' </summary>
    Private Sub cmdLimpa_Click() Handles cmdLimpa.Click
        On Error GoTo Erro
        
        ' Runs only for the range option, because LimpaCadastro below takes the range
        ' values.
        If Not optLimpeza(0).Value AndAlso Not CriticaIntervalo Then Exit Sub
        
        If optLimpeza(0).Value Then
            ' The pair 0, 0 stands for the whole register, matching LimpaCadastro(0, 0) below.
            If oCadCrc.CrachaEmUso(CStr(0), CStr(0)) Then
                MsgBox6("Existem Crachás em uso. Cadastro não pode ser limpo!", MsgBoxStyle.Critical, "Crítica")
                Exit Sub
            End If
        Else
            If oCadCrc.CrachaEmUso(CStr(CrachaInicial), CStr(CrachaFinal)) Then
                MsgBox6("Existem Crachás em uso. Cadastro não pode ser limpo!", MsgBoxStyle.Critical, "Crítica")
                Exit Sub
            End If
        End If
        
        ' DefaultButton2 makes No the default answer, so pressing Enter does not clear the
        ' register.
        If MsgBox6("Tem certeza de que quer limpar o Cadastro de Crachás?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Confirmação") = MsgBoxResult.No Then Exit Sub
        
        If optLimpeza(0).Value Then
            oCadCrc.LimpaCadastro(0, 0)
        Else
            oCadCrc.LimpaCadastro(CrachaInicial, CrachaFinal)
        End If
        
Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        
        Exit Sub
        
Erro: 
        CR_s77ExibeMsg(Err, "Limpa Cadastro de Crachás")
        Resume Fim
    End Sub
	
    ''' <summary>
    ''' Button is late-bound, so Key is resolved at run time. Only the "SAI" key closes the form;
    ''' other keys do nothing.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Erro
        If Button.Key = "SAI" Then
            Unload6(Me)
            Exit Sub
        End If
Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow
        Exit Sub
        
Erro: 
        CR_s77ExibeMsg(Err, "Operação")
        Resume Fim
    End Sub
	
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        CR_s77SetLeftPos(Me, 0)
        sUsrPrivInd = A_Priv.GERACRACHA

        CRTBAR1.CR_SetBarra("000000")
        optGeracao(0).Value = True
        optLimpeza(0).Value = True

        ' Without oRegParam, generation is disabled and the method returns before the registers
        ' get their connections or the boxes get their defaults.
        If oRegParam Is Nothing Then
            oErr.CR_ExibeErros(968, "", 16, "Crítica", 1)
            cmdGera.Enabled = False
            
            Exit Sub
        Else
            ' A digit count of 0 is shown as 20.
            If oRegParam.CrachaNumDigitos = 0 Then
                lblNroDigitos.Caption = "20"
            Else
                lblNroDigitos.Caption = CStr(oRegParam.CrachaNumDigitos)
            End If
            lblUsaDV.Caption = "Não"
        End If

        With oCadCrc
            .BDClasse = HSIS.BDClasse
            SetaConexao( .BDConexao )
        End With
        
        With oCadPes
            .BDClasse = HSIS.BDClasse
            SetaConexao( .BDConexao )
            ' The number of active people becomes the default count of badges.
            lblNroPessoas.Caption = CStr(.GetNroPessoasAtivas)
        End With
        
        txNroCrachas.Text = lblNroPessoas.Caption
        txNroInicial.Text = CStr(1)
        
        ' If there are no active people, the default falls back to 50 badges.
        If Len6(txNroCrachas.Text) = 0 Or Val(txNroCrachas.Text) = 0 Then
            txNroCrachas.Text = CStr(50)
        End If
        
        lblCrachaI.Caption = txNroInicial.Text
        ' End label = start + count − 1, for example start 1 and count 50 give 50.
        lblCrachaF.Caption = CStr(Val(txNroInicial.Text) + Val(txNroCrachas.Text) - 1)
    End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' Errors are ignored so that cleanup never blocks the form from closing.
        On Error Resume Next
        CR_s77SetLeftPos(Me, 1)
        oCadPes = Nothing
        oCadCrc = Nothing
    End Sub
	
    Private Sub txNroCrachas_Change() Handles txNroCrachas.Change
        If txNroCrachas.Text = "" Then lblCrachaF.Caption = ""
    End Sub
	
    ''' <summary>
    ''' Enter validates the boxes and refreshes the range labels.
    ''' </summary>
    Private Sub txNroCrachas_KeyPress(ByRef KeyAscii As Short) Handles txNroCrachas.KeyPress
        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CriticaIntervalo()
        End If
    End Sub
	
    ''' <summary>
    ''' Only a positive count triggers validation here; an empty or zero count is left for the
    ''' buttons' own validation.
    ''' </summary>
    Private Sub txNroCrachas_LostFocus() Handles txNroCrachas.LostFocus
        If Val(txNroCrachas.Text) > 0 Then
            txNroCrachas_KeyPress(System.Windows.Forms.Keys.Return)
        End If
    End Sub
	
    Private Sub txNroInicial_Change() Handles txNroInicial.Change
        If txNroInicial.Text = "" Then lblCrachaI.Caption = ""
    End Sub
	
    ''' <summary>
    ''' Returns False only when the start is not numeric or exceeds Integer range; it then resets
    ''' the start to 1 and the caller aborts. An oversized count becomes 2147483647 − start, and a
    ''' zero count becomes 50 with a message, but validation still succeeds.
    ''' </summary>
    Private Function CriticaIntervalo() As Boolean
        Dim dFinal As Double
        
        CriticaIntervalo = False
        
        If Val(txNroInicial.Text) > 2147483647 Then
            oErr.CR_ExibeErros(969, "", 16, "Crítica", 1)
            txNroInicial.Text = CStr(1)
        ElseIf Not IsNumeric6(txNroInicial.Text) Then
            oErr.CR_ExibeErros(969, "", 16, "Crítica", 1)
            txNroInicial.Text = CStr(1)
        Else
            ' A start of 0 is treated as 1.
            If Val(txNroInicial.Text) = 0 Then txNroInicial.Text = CStr(1)
            If Val(txNroCrachas.Text) > 2147483647 Then
                oErr.CR_ExibeErros(969, "", 16, "Crítica", 1)
                txNroCrachas.Text = CStr(2147483647 - Val(txNroInicial.Text))
            End If
            
            If Val(txNroCrachas.Text) = 0 Then
                oErr.CR_ExibeErros(970, "", 16, "Crítica", 1)
                txNroCrachas.Text = CStr(50)
            End If
            
            CrachaInicial = Val(txNroInicial.Text)
            
            ' A count of 1 or less gives a single-badge range, so start 10 and count 5 give 10 to
            ' 14, while start 10 and count 0 or 1 give 10 to 10.
            If Val(txNroCrachas.Text) > 1 Then
                dFinal = Val(txNroInicial.Text) + Val(txNroCrachas.Text) - 1
            Else
                dFinal = Val(txNroInicial.Text)
            End If
            
            ' For example, start 2147483600 and count 100 give 2147483699, which is capped to
            ' Integer.MaxValue with a message.
            If dFinal > Integer.MaxValue Then
                oErr.CR_ExibeErros(969, "", 16, "Crítica", 1)
                dFinal = Integer.MaxValue
            End If
            CrachaFinal = dFinal
            
            lblCrachaI.Caption = CStr(CrachaInicial)
            lblCrachaF.Caption = CStr(CrachaFinal)
            
            CriticaIntervalo = True
        End If
    End Function
End Class
