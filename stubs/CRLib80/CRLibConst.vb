' Stands in for the maker's CRLib80 constants, enums and helper module (CRLibConst, VBLIB,
' crEnumValCompetencia, crEnumTipoRestricao, crEnumModOBJTipoRestr) that the program imports and
' compares with.
Namespace CRLib80

    ' Result of CRBiblioteca.CR_fValidaCompetencia: zero is a valid competence (YYYYMM), anything
    ' else an invalid one. The screens name the two values in several ways.
    Public Enum crEnumValCompetencia
        crOK = 0
        OK = 0
        kCrValCompOk = 0
        cr0CompetenciaValida = 0
        cr1Invalido = 1
        CR_CompInvalida = 1
        crCompetenciaInvalida = 1
        crVALInvalida = 1
    End Enum

    ' The user's access restriction (CRLib77.CR_TipoRestricao): the screens test 1 (none), 2 (by
    ' branch) and 3 (by branch and department).
    Public Enum crEnumTipoRestricao
        Global_ = 1
        Filial = 2
        FilialLotacao = 3
    End Enum

    ' The same restriction as oModObj's screens compare it: above cr55RestrRestrita (1) the user
    ' sees only the branches, and departments, of the profiles.
    Public Enum crEnumModOBJTipoRestr
        cr55RestrRestrita = 1
    End Enum

    Public Module CRLibConst
        ' The same two results of CR_fValidaCompetencia, as constants.
        Public Const CR0DATAVALIDA As Short = 0
        Public Const CR0DATAINVALIDA As Short = 1
    End Module

    ' The library's VB helpers, reached through Imports CRLib80: the value typed in a box.
    Public Module VBLIB
        Public Function GetTextBoxValue(ByVal pCampo As Object) As String
            Return CRBiblioteca.GetTextBoxValue(pCampo)
        End Function
    End Module

End Namespace
