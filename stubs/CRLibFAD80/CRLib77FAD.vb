' Stands in for the maker's settings library CRLibFAD80 (CRLib77FAD): module options
' (SIS_OPCAO_MODULO), system parameters by company and branch (SIS_PARAMETRO_SISTEMA) and the
' rubrics defined for a payroll type (TIPOFOLHA_RUBRICA).
Namespace CRLibFAD80

    ' Who keeps a system parameter; the parameters the program reads are kept by branch.
    Public Enum crEnumFAD_TipoGEF
        crFADGerenciaFM = 2
        ConstrgeFAD_CadastradoraGEF = 2
        crEnumGEF = 2
    End Enum

    ' Numbers of the system parameters of the day-care activity ("S" in the value: the day is not calculated).
    Public Enum crEnumFadAtivCreche
        crPROVANome = 5001
    End Enum

    Public Class CRLib77FAD

        Public BDConexao As ADODB.Connection
        Public BDClasse As Short

        ' Value of option pNroOpcao of module pNroModulo; False and "" when it isn't set.
        Public Function CR_fGetOpcaoModulo(ByVal pNroModulo As Integer, ByVal pNroOpcao As Integer, ByRef pValor As String) As Boolean
            Return LeValor("SELECT Valor FROM SIS_OPCAO_MODULO WHERE NroModulo = ? AND NroOpcao = ?", pValor, pNroModulo, pNroOpcao)
        End Function

        ' Value of parameter pNroParametro for the branch, or else for the whole company (branch 0).
        Public Function CR_fGetParametrosSistema(ByVal pTipo As crEnumFAD_TipoGEF, ByVal pCodEmpresa As String, ByVal pNroFilial As Integer, ByVal pNroParametro As Integer, ByRef pValor As String) As Boolean
            Return LeValor("SELECT Valor FROM SIS_PARAMETRO_SISTEMA WHERE TipoGEF = ? AND CodEmpresa = ? AND NroParametro = ? AND NroFilial IN (?, 0) ORDER BY NroFilial DESC",
                           pValor, CInt(pTipo), pCodEmpresa, pNroParametro, pNroFilial)
        End Function

        ' pArgumento gets the payroll type when the rubric is defined for it, "" when it isn't.
        Public Function CR_fGetFolhaRubDef(ByVal pCodRubrica As Integer, ByVal pCodFolha As String, ByRef pArgumento As String) As Boolean
            LeValor("SELECT ttrTipoFolha FROM TIPOFOLHA_RUBRICA WHERE ttrTipoFolha = ? AND ttrCodigoRubrica = ?", pArgumento, pCodFolha, pCodRubrica)
            Return True
        End Function

        Private Function LeValor(ByVal pSQL As String, ByRef pValor As String, ByVal ParamArray pValores() As Object) As Boolean
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = BDConexao
            cmd.CommandText = pSQL
            For Each v As Object In pValores
                cmd.Parameters.Append(cmd.CreateParameter("p", If(TypeOf v Is String, ADODB.DataTypeEnum.adVarChar, ADODB.DataTypeEnum.adInteger), ADODB.ParameterDirectionEnum.adParamInput, 255, v))
            Next
            Dim rs As ADODB.Recordset = cmd.Execute()
            LeValor = Not rs.EOF
            pValor = If(rs.EOF, "", Trim("" & rs.Fields(0).Value))
            rs.Close()
        End Function

    End Class

End Namespace
