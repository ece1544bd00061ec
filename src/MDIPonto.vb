' Partial MDI parent form built on VBLibrary.VB6MdiForm that holds its private status fields, its
' menu control arrays and the event-bound menu, notice and toolbar items shared with the class's
' other parts.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MDIPonto
    Inherits VBLibrary.VB6MdiForm

    ''' <summary>
    ''' Dim at class level makes this Private; it starts as False until set.
    ''' </summary>
    Dim fModuloBloqueado As Boolean
    Dim fErroCargaMDI As Boolean

    Private iTempo As Short
    Private oResumo As CRResMgr80.CRGerenciadorResumos

    Private IndJust As Short

    Private components As System.ComponentModel.IContainer
    'USUÁRIO poderá incluir código para adicionar novos Controls Arrays
    Public mnuArqOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    ''' <summary>
    ''' Each array groups VB6Menu items so that one handler can tell them apart by index.
    ''' </summary>
    Public mnuCadOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuOperOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuOperProcOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuUtilOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuRelatOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuCustomOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    Public mnuAjuOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Menu)
    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this partial class bind to these items.
    ''' </summary>
    Friend WithEvents mnuRelatOpc_017 As VBLibrary.VB6Menu
    Friend WithEvents mnuCadOpc_017 As VBLibrary.VB6Menu
    Friend WithEvents CrMsgAviso1 As CRMsgAviso80.CRMsgAviso
    Friend WithEvents ProcessamentosPendentesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
