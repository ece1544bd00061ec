' Stands in for the missing composition of a schedule (RGL_HORARIO_RUBRICA): the payroll items
' (rubricas of RUBRICA) a schedule of a group brings in a payroll type, with reference and value.
Option Strict Off
Option Explicit On

Friend Class o76HorarioRubrica
    Inherits o76Conjunto

    Public Property CodEmpresa As String = ""
    Public Property CodGrupo As String = ""
    Public Property CodHorario As String = ""
    Public Property CodFolha As String = ""
    Public Property CodEmpresaRubrica As String = ""
    Public Property CodRubrica As Integer
    Public Property Referencia As Double
    Public Property Valor As Double
    Public Property NomeRubrica As String = ""

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_HORARIO_RUBRICA"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            Return New String() {"CodEmpresa", "CodGrupo", "CodHorario", "CodFolha", "CodEmpresaRubrica", "CodRubrica", "Referencia", "Valor",
                                 "!RUBRICA.rubDenominacao:NomeRubrica"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 6
        End Get
    End Property
    Protected Overrides ReadOnly Property Juncao() As String
        Get
            Return " LEFT JOIN RUBRICA ON RUBRICA.rubCodEmpresa = RGL_HORARIO_RUBRICA.CodEmpresaRubrica AND RUBRICA.rubCodigoRubrica = RGL_HORARIO_RUBRICA.CodRubrica"
        End Get
    End Property

    ' The items of the schedule in the payroll type (TotalSet) or the item CodRubrica.
    Public Sub MontaSet()
        sMonta(fFiltroChave(If(TotalSet, 4, 6)), "RGL_HORARIO_RUBRICA.CodRubrica", fValores(0, If(TotalSet, 3, 5)))
    End Sub

    Public Function BuscaChave() As Boolean
        Return fExisteChave()
    End Function

    ' Writes the item (pModo 1 new, 0 edit: the row of the key is updated or inserted).
    Public Sub Salva(ByVal pModo As Short)
        sGrava()
    End Sub

    Public Sub Exclui()
        sApaga(fFiltroChave(), fValores(0, 5))
    End Sub
End Class
