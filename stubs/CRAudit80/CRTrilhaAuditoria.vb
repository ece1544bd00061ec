' Stands in for the maker's audit-trail library CRAudit80: each event the program reports becomes
' a row of SIS_TRILHA_AUDITORIA (company, user, workstation, date and time, event).
Namespace CRAudit80

    Public Class CRTrilhaAuditoria

        Public BDConexao As ADODB.Connection
        Public BDClasse As Short
        Public CR_aUserID As String = ""
        Public CR_aCodEmpresa As String = ""

        ' The same connection and class under the names some screens use.
        Public Property CR_iConexao As ADODB.Connection
            Get
                Return BDConexao
            End Get
            Set(value As ADODB.Connection)
                BDConexao = value
            End Set
        End Property

        Public Property CR_iClasseBD As Short
            Get
                Return BDClasse
            End Get
            Set(value As Short)
                BDClasse = value
            End Set
        End Property

        Public Sub CR_Registra(ByVal pEvento As String)
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = BDConexao
            cmd.CommandText = "INSERT INTO SIS_TRILHA_AUDITORIA (CodEmpresa, CodUsuario, Estacao, DataHora, Evento) VALUES (?, ?, ?, ?, ?)"
            With cmd.Parameters
                .Append(cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 4, CR_aCodEmpresa))
                .Append(cmd.CreateParameter("CodUsuario", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 30, CR_aUserID))
                .Append(cmd.CreateParameter("Estacao", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 60, Environment.MachineName))
                .Append(cmd.CreateParameter("DataHora", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, Now))
                .Append(cmd.CreateParameter("Evento", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1000, Left(pEvento, 1000)))
            End With
            cmd.Execute()
        End Sub

    End Class

End Namespace
