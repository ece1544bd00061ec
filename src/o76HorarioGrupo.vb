' Stands in for the missing set of schedule groups (RGL_GRUPO_HORARIO) of a company; a group may
' be linked to a principal group (CodGrpHorPrincipal) whose calendar it copies.
Option Strict Off
Option Explicit On

Friend Class o76HorarioGrupo
    Inherits o76Conjunto

    Public Property CodEmpresa As String = ""
    Public Property CodGrupo As String = ""
    Public Property Descricao As String = ""
    Public Property CodGrpHorPrincipal As String = ""

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_GRUPO_HORARIO"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            Return New String() {"CodEmpresa", "CodGrupo", "Descricao", "CodGrpHorPrincipal"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 2
        End Get
    End Property

    ' The company's groups (TotalSet) or the group CodGrupo.
    Public Sub MontaSet()
        sMonta(fFiltroChave(If(TotalSet, 1, 2)), "CodGrupo", fValores(0, If(TotalSet, 0, 1)))
    End Sub
End Class
