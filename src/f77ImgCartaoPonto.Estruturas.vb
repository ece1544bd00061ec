' Declares event-bound menu items, buttons and labels for the form, plus three value structures
' that pair a schedule code and cycle with a date or weekday.
Imports VB = Microsoft.VisualBasic
Imports System
Imports VBLibrary
Imports ADODB
Imports CrLib80.VBLIB

Partial Class f77ImgCartaoPonto
  Inherits VBLibrary.VB6Form

  Public WithEvents mnuHorarioAlt_001 As System.Windows.Forms.ToolStripMenuItem
  Public WithEvents mnuHorarioAlt_002 As System.Windows.Forms.ToolStripMenuItem
  Public WithEvents mnuHorarioAlt_003 As System.Windows.Forms.ToolStripMenuItem
  Public WithEvents cmdJustifMarcacao2 As VBLibrary.VB6CommandButton
  Public WithEvents cmdlotacao2 As VBLibrary.VB6CommandButton
  Public WithEvents VB6Label2 As VBLibrary.VB6Label
  Public WithEvents VB6Label4 As VBLibrary.VB6Label

  ''' <summary>
  ''' Friend scope keeps this day record within the assembly, unlike the two Public structures
  ''' below.
  ''' </summary>
  Friend Structure TD_DiaPonto
    Dim Cont As Short
    Dim idx As Short
    Dim Data As String
    Dim Ciclo As Short
    Dim CodHorario As String
    Dim WDay As Short
    Dim CHJornada As Short
  End Structure

  Public Structure TD_Horario
    Dim CodHorario As String
    Dim Ciclo As Short
    Dim DiaSemana As Short
    ''' <summary>
    ''' Shift times are held as String, so any time arithmetic needs a conversion first.
    ''' </summary>
    Dim Turno1Inicio As String
    Dim Turno1Fim As String
    Dim Turno2Inicio As String
    Dim Turno2Fim As String
    Dim S1Cruzada As Boolean
    Dim E2Cruzada As Boolean
    Dim S2Cruzada As Boolean
  End Structure

  Public Structure TD_Abonamento
    Dim idx As Short
    Dim Data As String
    Dim Ciclo As Short
    Dim CodHorario As String
    ''' <summary>
    ''' Shares idx, Data, Ciclo and CodHorario with TD_DiaPonto and adds entry and exit times for
    ''' two shifts.
    ''' </summary>
    Dim T1Entrada As String
    Dim T1Saida As String
    Dim T2Entrada As String
    Dim T2Saida As String
  End Structure

End Class
