' Stands in for the missing set of HR schedules (RGL_HORARIO) that the pick lists walk. Filter:
' CodEmpresa, CodGrupo (when not empty), CodHorario (when not TotalSet) and Habilitado (0 lists
' the disabled schedules too, anything else only the enabled ones: Habilitado 0 or Null).
' OrdemSet 2 orders by description, otherwise by code.
Option Strict Off
Option Explicit On

Friend Class o76Horarios
    Inherits o76Conjunto

    Public Property CodEmpresa As String = ""
    Public Property CodHorario As String = ""
    Public Property Descricao As String = ""
    Public Property CodGrupo As String = ""
    Public Property Habilitado As Short
    Public Property RegRevezamento As String = ""
    Public Property Observacao As String = ""
    Public Property TipoJornada As Short
    Public Property ESTipoJornada As Short
    Public Property ESHorDiaVariavel As Short
    Public Property ESHorFlexivel As Short
    Public Property ESHorNoturno As Short
    ' For MontaSet: CodGrupo also takes in the groups linked to it (CodGrpHorPrincipal).
    Public Property GrpVinculados As Boolean

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_HORARIO"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            Return New String() {"CodEmpresa", "CodHorario", "Descricao", "CodGrupo", "Habilitado", "RegRevezamento", "Observacao", "TipoJornada", "ESTipoJornada", "ESHorDiaVariavel", "ESHorFlexivel", "ESHorNoturno"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 2
        End Get
    End Property

    Public Sub MontaSet()
        Dim sFiltro As String = fFiltroChave(If(TotalSet, 1, 2))
        Dim vPar As New List(Of Object)(fValores(0, If(TotalSet, 0, 1)))
        If Trim(CodGrupo) <> "" And GrpVinculados Then
            sFiltro &= " AND (CodGrupo = ? OR CodGrupo IN (SELECT G.CodGrupo FROM RGL_GRUPO_HORARIO G WHERE G.CodEmpresa = ? AND G.CodGrpHorPrincipal = ?))"
            vPar.AddRange(New Object() {CodGrupo, CodEmpresa, CodGrupo})
        ElseIf Trim(CodGrupo) <> "" Then
            sFiltro &= " AND CodGrupo = ?"
            vPar.Add(CodGrupo)
        End If
        If Habilitado <> 0 Then sFiltro &= " AND (Habilitado = 0 OR Habilitado IS NULL)"
        sMonta(sFiltro, If(OrdemSet = 2, "Descricao", "CodHorario"), vPar.ToArray)
    End Sub

    Public Sub Salva()
        sChecaConexao("Salva")
        sGrava()
    End Sub

    Public Sub Exclui()
        sApaga(fFiltroChave(), fValores(0, 1))
    End Sub
End Class
