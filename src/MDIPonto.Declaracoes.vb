' Declares the MDI parent form's menu entries and separators as WithEvents fields, so Handles
' clauses elsewhere in the class can bind to their events, plus a private record type reachable
' only inside this class.
Partial Class MDIPonto
    Inherits VBLibrary.VB6MdiForm

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance moves any Handles-bound
    ''' handlers to it.
    ''' </summary>
    Public WithEvents mnuOperacao As VBLibrary.VB6Menu
    ''' <summary>
    ''' Separators use the plain ToolStripSeparator type, while command entries use VB6Menu.
    ''' </summary>
    Public WithEvents mnuOperOpc_004 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOperOpc_006 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOperOpc_009 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOperOpc_011 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOperOpc_014 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOperOpc_019 As VBLibrary.VB6Menu
    Public WithEvents mnuUtilitarios As VBLibrary.VB6Menu
    Public WithEvents mnuUtilOpc_004 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuUtilOpc_008 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRelat As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_013 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_014 As VBLibrary.VB6Menu
    Public WithEvents mnuRelatOpc_015 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRelatOpc_016 As VBLibrary.VB6Menu
    Public WithEvents mnuCustom As VBLibrary.VB6Menu
    Public WithEvents mnuAjuda As VBLibrary.VB6Menu
    Public WithEvents mnuAjuOpc_001 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Being a Structure, each assignment or collection read yields a copy, so changing a property
    ''' of that copy leaves the stored value unchanged.
    ''' </summary>
    Private Structure TD_DiasProc
        Public Property CodPes As Integer
        Public Property Indice As Short
        ''' <summary>
        ''' Held as String rather than Date, so its format is whatever the writer supplies.
        ''' </summary>
        Public Property Data As String
    End Structure

End Class
