' Stands in for the maker's CRLib80 constants and enums (CRLibConst, VBLIB, crEnumValCompetencia,
' crEnumTipoRestricao) that the program imports and compares with.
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

    Public Module CRLibConst
        ' The same two results of CR_fValidaCompetencia, as constants.
        Public Const CR0DATAVALIDA As Short = 0
        Public Const CR0DATAINVALIDA As Short = 1
    End Module

    ' The library's VB helpers: the files import the name, nothing in it is called.
    Public Module VBLIB
    End Module

End Namespace
