Option Strict Off
Option Explicit On

Imports VBLibrary

' Relatórios > Especiais: the customer's own reports, the .rpt files of its folder under
' Relatorios\<CustomID>, printed for a competence through the report manager.
Friend Class f77DlgRelatEspecial
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Holds only the file names; the full path is rebuilt from fPasta when a report is printed.
    ''' </summary>
    Public WithEvents lstRelat As VBLibrary.VB6ListBox
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents cmdImprime As VBLibrary.VB6CommandButton
    Public WithEvents cmdFecha As VBLibrary.VB6CommandButton
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label

    Public Sub New()
        MyBase.New()
        Call InitializeComponents()
    End Sub

    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        Me.Label1 = New VBLibrary.VB6Label With {.Text = "Relatórios especiais:", .Location = New Point(8, 8), .AutoSize = True}
        Me.lstRelat = New VBLibrary.VB6ListBox With {.Location = New Point(8, 26), .Size = New Size(300, 160), .Name = "lstRelat"}
        Me.Label2 = New VBLibrary.VB6Label With {.Text = "Competência:", .Location = New Point(8, 198), .AutoSize = True}
        Me.mskCompet = New VBLibrary.VB6MaskEdBox With {.Mask = "####\/##", .Location = New Point(90, 195), .Size = New Size(60, 20), .Name = "mskCompet"}
        Me.cmdImprime = New VBLibrary.VB6CommandButton With {.Text = "&Imprimir", .Location = New Point(152, 228), .Size = New Size(75, 25), .Name = "cmdImprime"}
        Me.cmdFecha = New VBLibrary.VB6CommandButton With {.Text = "&Fechar", .Location = New Point(233, 228), .Size = New Size(75, 25), .Name = "cmdFecha"}
        Me.Controls.AddRange(New Control() {Label1, lstRelat, Label2, mskCompet, cmdImprime, cmdFecha})
        Me.Text = "Relatórios Especiais"
        Me.ClientSize = New Size(318, 262)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Both the listing in Form_Load and the file path in cmdImprime_Click come from this folder,
    ''' which is built from DiretorioRoot, "Relatorios" and CustomID.
    ''' </summary>
    Private Function fPasta() As String
        Return System.IO.Path.Combine(CR77LibLogin.HSIS.DiretorioRoot, "Relatorios", CR77LibLogin.HSIS.CustomID)
    End Function

    Private Sub Form_Load() Handles MyBase.Load
        lstRelat.Clear()
        ' A blank CustomID or a missing folder leaves the list empty, so printing then stops at
        ' the selection check.
        If CR77LibLogin.HSIS.CustomID <> "" AndAlso System.IO.Directory.Exists(fPasta()) Then
            For Each sArq As String In System.IO.Directory.GetFiles(fPasta(), "*.rpt")
                lstRelat.AddItem(System.IO.Path.GetFileName(sArq))
            Next
        End If
        ' The mask takes a four-digit year followed by a two-digit month, so the current date is
        ' formatted as yyyyMM to fill it.
        mskCompet.Text = Format(Now, "yyyyMM")
    End Sub

    Private Sub cmdFecha_Click() Handles cmdFecha.Click
        Me.Close()
    End Sub

    Private Sub cmdImprime_Click() Handles cmdImprime.Click
        Dim oRel As CRRelMgr80.CRGerenciadorRelatorios

        ' ListIndex is below zero when no report is selected.
        If lstRelat.ListIndex < 0 Then
            MsgBox6("Selecione um relatório!", MsgBoxStyle.Information, "AVISO")
            Exit Sub
        End If
        ' Any non-zero result rejects the competence, and focus returns to the field so it can be
        ' corrected.
        If CR77Lib.oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)) <> 0 Then
            CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
            mskCompet.Focus()
            Exit Sub
        End If

        oRel = New CRRelMgr80.CRGerenciadorRelatorios
        oRel.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        CR77LibRelats.CR_s77SetRPreviewDim(oRel, "Relatório Especial - " & lstRelat.List(lstRelat.ListIndex))
        oRel.ReportFileName = System.IO.Path.Combine(fPasta(), lstRelat.List(lstRelat.ListIndex))
        ' The competence goes into the Competencia formula without quotes, while the selection
        ' formula limits the report to the current company code.
        oRel.SetFormula("Competencia = " & CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet), 0)
        oRel.SelectionFormula = "{EMPRESA.empCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        ' When Action returns False, the manager's error code and message are shown.
        If Not oRel.Action(1) Then
            CR77Lib.oErr.CR_ExibeErros(oRel.CodErro, oRel.MsgErro, 16, "Impressão", 0)
        End If
    End Sub

End Class
