' Stands in for the maker's library of older routines CRObsoletas: fills a list with the companies
' a user may work with.
Namespace CRObsoletas

    Public Module CRObsoletasLib

        ' The session's connection, set by the start.
        Public BDConexao As ADODB.Connection

        ' Level 0 users get every company; others the companies of their profiles' branches
        ' (SIS_PERFIL_FILIAL) and the current one. Items read "code - name"; the current company is checked.
        Public Sub CR_sCarregaEmpresasLstBox(ByVal pLista As Object, ByVal pUsuario As String, ByVal pNivel As Integer, ByVal pCodEmpresa As String)
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = BDConexao
            If pNivel = 0 Then
                cmd.CommandText = "SELECT empCodEmpresa, empNomeFantasia FROM EMPRESA ORDER BY empCodEmpresa"
            Else
                cmd.CommandText = "SELECT E.empCodEmpresa, E.empNomeFantasia FROM EMPRESA E WHERE E.empCodEmpresa = ?" &
                    " OR E.empCodEmpresa IN (SELECT PF.CodEmpresa FROM SIS_PERFIL_FILIAL PF, SIS_USUARIO_PERFIL UP" &
                    " WHERE PF.CodPerfil = UP.CodPerfil AND UP.CodUsuario = ?) ORDER BY E.empCodEmpresa"
                cmd.Parameters.Append(cmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 4, pCodEmpresa))
                cmd.Parameters.Append(cmd.CreateParameter("CodUsuario", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 30, UCase(pUsuario)))
            End If
            Dim rs As ADODB.Recordset = cmd.Execute()
            pLista.Items.Clear()
            Do While Not rs.EOF
                Dim sCod As String = Trim("" & rs.Fields("empCodEmpresa").Value)
                Dim i As Integer = pLista.Items.Add(sCod & " - " & rs.Fields("empNomeFantasia").Value)
                If sCod = pCodEmpresa Then pLista.SetItemChecked(i, True)
                rs.MoveNext()
            Loop
            rs.Close()
        End Sub

    End Module

End Namespace
