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
    Public Property IndGrpHorPrincipal As Short
    Public Property CHMensal As Double
    Public Property CHSemanal As Double
    Public Property CHDiaria As Double
    Public Property DiasVT As Short
    Public Property DiasVR As Short
    Public Property Habilitado As Short
    ' For MontaSet: only the enabled groups (Habilitado 0 or Null).
    Public Property SoHabilitados As Boolean

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_GRUPO_HORARIO"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            Return New String() {"CodEmpresa", "CodGrupo", "Descricao", "CodGrpHorPrincipal", "IndGrpHorPrincipal", "CHMensal", "CHSemanal", "CHDiaria", "DiasVT", "DiasVR", "Habilitado"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 2
        End Get
    End Property

    ' The company's groups (TotalSet) or the group CodGrupo; OrdemSet 1 puts the principal
    ' groups first.
    Public Sub MontaSet()
        Dim sFiltro As String = fFiltroChave(If(TotalSet, 1, 2))
        If SoHabilitados Then sFiltro &= " AND (Habilitado = 0 OR Habilitado IS NULL)"
        sMonta(sFiltro, If(OrdemSet = 1, "IndGrpHorPrincipal DESC, CodGrupo", "CodGrupo"), fValores(0, If(TotalSet, 0, 1)))
    End Sub

    Public Sub Salva()
        sChecaConexao("Salva")
        sGrava()
    End Sub

    Public Sub Exclui()
        sApaga(fFiltroChave(), fValores(0, 1))
    End Sub
End Class
