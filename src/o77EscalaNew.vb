Option Strict Off
Option Explicit On

''' <summary>
''' Stands in for the missing roster entity: one row of CPA_ESCALA, a roster code of a company in
''' a competence (yyyymm).
''' </summary>
Friend Class o77EscalaNew
    Public Property CodEmpresa As String = ""
    Public Property Competencia As Integer
    Public Property CodEscala As String = ""
    Public Property Descricao As String = ""
End Class
