' Stands in for the maker's security manager CRSegMgr80: the user's privileges on each resource
' (SIS_PERFIL_PRIVILEGIO through SIS_USUARIO_PERFIL) and the user's restriction type in a company.
' A privilege string holds one character a privilege, '1' granted, at the positions below.
Namespace CRSegMgr80

    Public Enum crEnumPrivilegios
        crConsultaPermitida = 1
        cracesso_consulta = 1
        CR_SEG_ACESSA = 1
        crPrivInclui = 2
        crPrivInclusao = 2
        CR_SEG_INSERE = 2
        ePriv_Inclui = 2
        crPrivAltera = 3
        crPrivAlteracao = 3
        crPrivEdita = 3
        crPrivEdicao = 3
        cprPrivEdita = 3
        PrivAlterar = 3
        PrivEdicao = 3
        CR_PRIV_ALTERAR = 3
        priAlteracao = 3
        Privilegio_Alteracao = 3
        cracesso_alteracao = 3
        ePriv_Altera = 3
        crPrivilAlterar = 3
        crAlterarRegistros = 3
        crPrivGravar = 3
        vbPrivGravar = 3
        CR0AltPriv = 3
        crPrivExclui = 4
        crPrivExclusao = 4
        cprPrivExclui = 4
        PrivExclusao = 4
        PrivExcluir = 4
        priExclusao = 4
        Privilegio_Exclusao = 4
        cracesso_exclusao = 4
        ePriv_Exclui = 4
        CR_SEG_DELETA = 4
        crPrivImprime = 5
        crPrivImpressao = 5
        crPrivImprimir = 5
        crPrivRe = 5
        cprPrivImprime = 5
        PrivImprimir = 5
        priImprime = 5
        Privilegio_Impressao = 5
        vbPrivImprimir = 5
        ePriv_Imprime = 5
        CR_PRIV_IMPRIMIR = 5
        crPrivTotal = 6
        crRelaxado = 7
    End Enum

    ' Privilege names that screens write without the enum's name, as VB6 let them.
    Public Module crPrivilegiosGlobais
        Public Const crIncluir As crEnumPrivilegios = crEnumPrivilegios.crPrivInclui
        Public Const crEA As crEnumPrivilegios = crEnumPrivilegios.crPrivEdita
        Public Const PrivEdita As crEnumPrivilegios = crEnumPrivilegios.crPrivEdita
        Public Const criptoedita As crEnumPrivilegios = crEnumPrivilegios.crPrivEdita
        Public Const crEX As crEnumPrivilegios = crEnumPrivilegios.crPrivExclui
        Public Const PrivExclui As crEnumPrivilegios = crEnumPrivilegios.crPrivExclui
        Public Const criptoexclui As crEnumPrivilegios = crEnumPrivilegios.crPrivExclui
        Public Const PrivImprime As crEnumPrivilegios = crEnumPrivilegios.crPrivImprime
        Public Const criptoimprime As crEnumPrivilegios = crEnumPrivilegios.crPrivImprime
    End Module

    Public Enum crEnumModoBusca
        crModoBuscaCompletaUsuario = 0
    End Enum

    Public Enum crEnumRetornoBusca
        crRetornoSegRegNaoEncontrado = 1
    End Enum

    Friend Module SegBanco
        Public Const TamPrivilegios As Integer = 20
        ' The session's connection, given to CRSegMgr by the start and used by every resource search.
        Public Conexao As ADODB.Connection

        Public Function Consulta(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = Conexao
            cmd.CommandText = pSQL
            For Each v As Object In pValores
                cmd.Parameters.Append(cmd.CreateParameter("p", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
            Next
            Return cmd.Execute()
        End Function
    End Module

    Public Class CRSegMgr

        Public BDClasse As Short
        ' The signed-in user, set by the start after sign-in.
        Public CodUsuario As String = ""
        Private mRestricao As Short

        Public Property BDConexao As ADODB.Connection
            Get
                Return SegBanco.Conexao
            End Get
            Set(value As ADODB.Connection)
                SegBanco.Conexao = value
            End Set
        End Property

        ' Restriction of the user in the company of the last CR_TipoRestricao call.
        Public ReadOnly Property CR_Restricao As Short
            Get
                Return mRestricao
            End Get
        End Property

        ' 0 none (level 0 user), 3 by lotação, 2 by filial (the profiles' SIS_PERFIL_LOTACAO or
        ' SIS_PERFIL_FILIAL rows in the company), otherwise 1: only the company.
        Public Function CR_TipoRestricao(ByVal pCodEmpresa As String) As Short
            Dim sUsr As String = UCase(CodUsuario)
            Dim rs As ADODB.Recordset = Consulta("SELECT Nivel FROM SIS_USUARIO WHERE Codigo = ?", sUsr)
            Dim iNivel As Integer = If(rs.EOF, 1, CInt(Val("" & rs.Fields("Nivel").Value)))
            rs.Close()
            If iNivel = 0 Then
                mRestricao = 1
            ElseIf TemLinhas("SIS_PERFIL_LOTACAO", sUsr, pCodEmpresa) Then
                mRestricao = 3
            ElseIf TemLinhas("SIS_PERFIL_FILIAL", sUsr, pCodEmpresa) Then
                mRestricao = 2
            Else
                mRestricao = 1
            End If
            Return mRestricao
        End Function

        Private Function TemLinhas(ByVal pTabela As String, ByVal pUsr As String, ByVal pCodEmpresa As String) As Boolean
            Dim rs As ADODB.Recordset = Consulta("SELECT COUNT(*) AS Qtde FROM " & pTabela & " P, SIS_USUARIO_PERFIL UP" &
                " WHERE P.CodPerfil = UP.CodPerfil AND UP.CodUsuario = ? AND P.CodEmpresa = ?", pUsr, pCodEmpresa)
            TemLinhas = Val("" & rs.Fields("Qtde").Value) > 0
            rs.Close()
        End Function

    End Class

    ' The user's privileges on the system's resources, one resource at a time (ItemID), the
    ' privileges of all the user's profiles joined.
    Public Class RecursoSistema

        Public CustomID As String = ""
        Public NroModulo As Integer
        Public CodUsuario As String = ""
        Public Retorno As Integer
        Public ItemID As String = ""
        Public PrivilegioIndividual As String = ""

        Private mRecursos As List(Of KeyValuePair(Of String, String))
        Private mPos As Integer

        Public Sub BuscaRecurso(ByVal pModo As crEnumModoBusca)
            Dim dic As New Dictionary(Of String, Char())(StringComparer.OrdinalIgnoreCase)
            Dim ordem As New List(Of String)
            Dim rs As ADODB.Recordset = Consulta("SELECT PP.CodRecurso, PP.Privilegios FROM SIS_PERFIL_PRIVILEGIO PP, SIS_USUARIO_PERFIL UP" &
                " WHERE PP.CodPerfil = UP.CodPerfil AND UP.CodUsuario = ? ORDER BY PP.CodRecurso", UCase(CodUsuario))
            Do While Not rs.EOF
                Dim sRec As String = Trim("" & rs.Fields("CodRecurso").Value)
                Dim sPriv As String = ("" & rs.Fields("Privilegios").Value).PadRight(TamPrivilegios, "0"c)
                If Not dic.ContainsKey(sRec) Then
                    dic(sRec) = New String("0"c, TamPrivilegios).ToCharArray()
                    ordem.Add(sRec)
                End If
                For i As Integer = 0 To TamPrivilegios - 1
                    If sPriv(i) = "1"c Then dic(sRec)(i) = "1"c
                Next
                rs.MoveNext()
            Loop
            rs.Close()
            mRecursos = New List(Of KeyValuePair(Of String, String))
            For Each sRec As String In ordem
                mRecursos.Add(New KeyValuePair(Of String, String)(sRec, New String(dic(sRec))))
            Next
            mPos = -1
            BuscaProximo(pModo)
        End Sub

        Public Sub BuscaProximo(ByVal pModo As crEnumModoBusca)
            mPos += 1
            If mRecursos Is Nothing OrElse mPos >= mRecursos.Count Then
                Retorno = crEnumRetornoBusca.crRetornoSegRegNaoEncontrado
                ItemID = ""
                PrivilegioIndividual = ""
            Else
                Retorno = 0
                ItemID = mRecursos(mPos).Key
                PrivilegioIndividual = mRecursos(mPos).Value
            End If
        End Sub

    End Class

End Namespace
