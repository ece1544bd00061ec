Option Strict Off
Option Explicit On

''' <summary>
''' Reason that justifies a punch added or changed by hand (table CPA_AFDT_MOTIVO).
''' </summary>
Friend Class o77AFDTMotivo

#Region "Propriedades intrínsecas da classe"

    Private mCodigo As Short

    Property Codigo() As Short
        Get
            Codigo = mCodigo
        End Get
        Set(ByVal Value As Short)
            mCodigo = Value
        End Set
    End Property

    Private mDescricao As String = ""

    Property Descricao() As String
        Get
            Descricao = mDescricao
        End Get
        Set(ByVal Value As String)
            mDescricao = Value
        End Set
    End Property

#End Region

End Class
