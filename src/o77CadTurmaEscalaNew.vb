Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing set of o77TurmaEscalaNew; f77EscalaPorTurmaNew only hands it the
''' connection.
''' </summary>
Friend Class o77CadTurmaEscalaNew
    Public Property BDConexao As ADODB.Connection
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
        End Set
    End Property
End Class
