' Identifies one layout by a Short code and an equipment name, exposed through plain read/write
' properties; ctObj holds the class name as text.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Friend Class o77Layout

#Region "Propriedades Intrínsecas da Classe"
    Const ctObj As String = "o77Layout"

    ''' <summary>
    ''' As a Short, CodLayout only holds -32768 to 32767, and converting a larger Integer into it
    ''' overflows.
    ''' </summary>
    Private mCodLayout As Short

    Property CodLayout() As Short
        Get
            CodLayout = mCodLayout
        End Get
        Set(ByVal Value As Short)
            mCodLayout = Value
        End Set
    End Property

    Private mNomeEquipamento As String = ""

    Property NomeEquipamento() As String
        Get
            NomeEquipamento = mNomeEquipamento
        End Get
        Set(ByVal Value As String)
            mNomeEquipamento = Value
        End Set
    End Property

#End Region

End Class
