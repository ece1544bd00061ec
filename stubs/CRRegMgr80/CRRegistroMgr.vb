' Stands in for the maker's registry library CRRegMgr80 (CRRegistroMgr) over Microsoft.Win32.Registry.
Imports Microsoft.Win32

Namespace CRRegMgr80

    Public Module CRRegConst
        Public Const RegeditHKEY_CURRENT_USER As Integer = &H80000001
    End Module

    Public Class CRRegistroMgr

        Public CR_HKEY As Integer = RegeditHKEY_CURRENT_USER
        Public CR_PermanentKey As String = ""
        Public CR_SubKey As String = ""

        ' Writes pValor as value pChave of key <hive>\CR_PermanentKey\CR_SubKey\pSecao.
        Public Function CR_GravaValor(ByVal pSecao As String, ByVal pChave As String, ByVal pValor As String) As Boolean
            Using oBase As RegistryKey = RegistryKey.OpenBaseKey(CType(CR_HKEY, RegistryHive), RegistryView.Default)
                Using oChave As RegistryKey = oBase.CreateSubKey(CR_PermanentKey & "\" & CR_SubKey & "\" & pSecao)
                    oChave.SetValue(pChave, pValor)
                End Using
            End Using
            Return True
        End Function

    End Class

End Namespace
