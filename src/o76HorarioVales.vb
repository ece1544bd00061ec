' Stands in for the missing meal and transport vouchers of a schedule group per month
' (RGL_HORARIO_VALES): NroMes 1 to 12 with up to three values.
Option Strict Off
Option Explicit On

Friend Class o76HorarioVales
    Inherits o76Conjunto

    Public Property CodEmpresa As String = ""
    Public Property CodGrupo As String = ""
    Public Property NroMes As Short
    Public Property Valor1 As Double
    Public Property Valor2 As Double
    Public Property Valor3 As Double

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_HORARIO_VALES"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            Return New String() {"CodEmpresa", "CodGrupo", "NroMes", "Valor1", "Valor2", "Valor3"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 3
        End Get
    End Property

    ' The months of the group (TotalSet) or the month NroMes.
    Public Sub MontaSet()
        sMonta(fFiltroChave(If(TotalSet, 2, 3)), "NroMes", fValores(0, If(TotalSet, 1, 2)))
    End Sub

    Public Sub Salva()
        sGrava()
    End Sub
End Class
