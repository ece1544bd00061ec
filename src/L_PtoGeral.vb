' The program's general options that its screens read (F_Opcoes).
Module L_PtoGeral

    Public Structure TD_OpcoesPto
        ' Special payroll runs are tied to the user's profiles (CR_f76VerifPerfilFolha).
        Public VincEspFolhaUsr As Boolean
    End Structure

    Public F_Opcoes As TD_OpcoesPto

End Module
