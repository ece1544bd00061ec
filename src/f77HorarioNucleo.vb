' Edits the core-hours schedule for one code: Exibe loads it through oCadHor and writes its eight
' integer times into masked fields with ConvInt2Hora, and the toolbar handler validates those
' fields, converts them back with ConvHora2Inteiro into oHorar and passes the record to Inclui or
' Exclui. Form_Load raises fLoading and points oCadHor at the session's database class and
' connection. Exibe clears fLoading once the fields are filled, so only later edits reach the
' Change handlers, which switch the toolbar to its editing layout.
Option Strict Off
Option Explicit On

Friend Class f77HorarioNucleo
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' oCadHor does the loading, validation, time conversion and persistence; oHorar is the record
	''' buffer for save and delete, and Exibe's For Each reassigns it to each loaded item.
	''' </summary>
	Private oCadHor As New o77CadHorarioNucleo
	Private oHorar As New o77HorarioNucleo
  ''' <summary>
  ''' While True, the Change handlers leave the toolbar alone, so filling the fields from code is
  ''' not treated as a user edit.
  ''' </summary>
  Private fLoading As Boolean
	
	''' <summary>
	''' Key set by Exibe and stamped onto oHorar before both Inclui and Exclui.
	''' </summary>
	Private mCodHorario As String = ""


	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub


''' <summary>
''' Dispatches on the toolbar button's Key; any error shows a message and ends at Trata_Fim, which
''' restores the arrow pointer.
''' </summary>
Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

Dim i As Short

  On Error GoTo Trata_Erro

  Select Case Button.Key

  Case "SAI"
    VBLibrary.VB6Methods.Unload6(Me)
    Exit Sub

  Case "SALVA"

    ' Each check uses FormattedText, but conversion below uses Text; the first invalid field shows
    ' message 963, takes focus and aborts, so nothing is stored unless all eight pass.
    If Not oCadHor.ValidaHora(mskEntInicio.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskEntInicio.SetFocus()
      Exit Sub
    End If

    If Not oCadHor.ValidaHora(mskEntFim.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskEntFim.SetFocus()
      Exit Sub
    End If

    If Not oCadHor.ValidaHora(mskIntInicio.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskIntInicio.SetFocus()
      Exit Sub
    End If

    If Not oCadHor.ValidaHora(mskIntFim.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskIntFim.SetFocus()
      Exit Sub
    End If

    If Not oCadHor.ValidaHora(mskIntMin.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskIntMin.SetFocus()
      Exit Sub
    End If

    If Not oCadHor.ValidaHora(mskIntMax.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskIntMax.SetFocus()
      Exit Sub
    End If

    If Not oCadHor.ValidaHora(mskSaidaInicio.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskSaidaInicio.SetFocus()
      Exit Sub
    End If

    If Not oCadHor.ValidaHora(mskSaidaFim.FormattedText) Then
      i = CR77Lib.oErr.CR_ExibeErros(963, "", 16, "Crítica", 1)
      mskSaidaFim.SetFocus()
      Exit Sub
    End If

    With oHorar

      .CodHorario = mCodHorario
      .EntInicio = oCadHor.ConvHora2Inteiro(mskEntInicio.Text)
      .EntFim = oCadHor.ConvHora2Inteiro(mskEntFim.Text)
      .IntInicio = oCadHor.ConvHora2Inteiro(mskIntInicio.Text)
      .IntFim = oCadHor.ConvHora2Inteiro(mskIntFim.Text)
      .IntMin = oCadHor.ConvHora2Inteiro(mskIntMin.Text)
      .IntMax = oCadHor.ConvHora2Inteiro(mskIntMax.Text)
      .SaidaInicio = oCadHor.ConvHora2Inteiro(mskSaidaInicio.Text)
      .SaidaFim = oCadHor.ConvHora2Inteiro(mskSaidaFim.Text)

    End With

    ' Passes the whole filled buffer to oCadHor.
    oCadHor.Inclui(oHorar)

    ' Restores the layout Exibe sets, undoing the editing layout set by the Change handlers.
    CRTBAR1.CR_SetBarra("0212200")

  Case "EXCLUI"
    With oHorar
      .CodHorario = mCodHorario
    End With

    ' Only the code is set on oHorar before deletion; the form then closes.
    oCadHor.Exclui(oHorar)

    VBLibrary.VB6Methods.Unload6(Me)
    Exit Sub


  ' Only the toolbar is reset; field contents are not reloaded.
  Case "CANCELA"
    Call CRTBAR1.CR_SetBarra("0212200")
    VBLibrary.VB6Methods.DoEvents6()
  End Select

Trata_Fim:
  MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

  Exit Sub

Trata_Erro:
  CR77Lib.CR_s77ExibeMsg(Err, "Operação")
  Resume Trata_Fim
  Resume

End Sub
	
	
Public Sub Exibe(ByVal pCodigo As String)
      
  CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
  CRTBAR1.CR_SetBarra("0212200")

  mCodHorario = pCodigo
  oCadHor.Carrega(pCodigo)

  ' If Carrega returns several items, each pass overwrites the fields, so the last item stays
  ' shown; with none, the fields keep their current text.
  If Not oCadHor.HorariosNucleo Is Nothing Then
    For Each oHorar In oCadHor.HorariosNucleo
      mskEntInicio.Text = oCadHor.ConvInt2Hora(oHorar.EntInicio, "")
      mskEntFim.Text = oCadHor.ConvInt2Hora(oHorar.EntFim, "")
      mskIntInicio.Text = oCadHor.ConvInt2Hora(oHorar.IntInicio, "")
      mskIntFim.Text = oCadHor.ConvInt2Hora(oHorar.IntFim, "")
      mskIntMin.Text = oCadHor.ConvInt2Hora(oHorar.IntMin, "")
      mskIntMax.Text = oCadHor.ConvInt2Hora(oHorar.IntMax, "")
      mskSaidaInicio.Text = oCadHor.ConvInt2Hora(oHorar.SaidaInicio, "")
      mskSaidaFim.Text = oCadHor.ConvInt2Hora(oHorar.SaidaFim, "")
    Next
  End If

  fLoading = False
  Me.Show(0, Nothing)

End Sub
	
	
Private Sub Form_Load() Handles MyBase.Load

  CR77Lib.setaHelpContextID(Me)
	
  Me.Icon = CR77LibView.FMDI.Icon
  ' Fixed left position; top is aligned with the f77CadHorario form.
  Me.Left = 7000
  Me.Top = My.Forms.f77CadHorario.Top

  fLoading = True
	
	With oCadHor
		
		.BDClasse = CR77LibLogin.HSIS.BDClasse
		CR77LibLogin.SetaConexao(.BDConexao)
		
	End With
	
End Sub


Private Sub sLimpaTela()

  On Error GoTo Trata_Erro

  Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

Trata_Fim:
  Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbArrow

  Exit Sub
Trata_Erro:
  CR77Lib.CR_s77ExibeMsg(Err, "Limpeza da Tela")
  Resume Trata_Fim

End Sub

''' <summary>
''' Errors are ignored so closing the form cannot fail here.
''' </summary>
Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
	On Error Resume Next

	CR77Lib.CR_s77SetLeftPos(Me, 1)
End Sub

''' <summary>
''' Every masked field has a handler like this one, switching the toolbar to the editing layout on
''' user changes.
''' </summary>
Private Sub mskEntFim_Change() Handles mskEntFim.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub


Private Sub mskEntInicio_Change() Handles mskEntInicio.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub


Private Sub mskIntFim_Change() Handles mskIntFim.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub


Private Sub mskIntInicio_Change() Handles mskIntInicio.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub


Private Sub mskIntMax_Change() Handles mskIntMax.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub


Private Sub mskIntMin_Change() Handles mskIntMin.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub


Private Sub mskSaidaFim_Change() Handles mskSaidaFim.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub


Private Sub mskSaidaInicio_Change() Handles mskSaidaInicio.Change
  If Not fLoading Then
    Call CRTBAR1.CR_SetBarra("0211100")
  End If
End Sub
End Class
