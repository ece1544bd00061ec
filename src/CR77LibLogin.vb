' The program's session module: the signed-in user, the chosen company and the open database
' connection (HSIS, also read under its older name ZENTATRA), and the sign-in of the start.
Option Strict Off
Option Explicit On

Imports ADODB

Module CR77LibLogin

    'Dados da sessão
    Public Class CRSessao
        Public BDClasse As Short
        Public BDConexao As ADODB.Connection
        Public CodEmpresa As String = ""
        Public NomeEmpresa As String = ""
        Public CustomID As String = ""
        Public NroEstacao As Short
        Public NroModulo As Short
        Public VERSAO As String = ""
        Public UsrNome As String = ""
        Public UsrNivel As Short
        Public UsrNomeNivel As String = ""
        Public UsrPrivilegioNivel As String = ""
        Public MostraTituloTBar As Boolean = True
        Public DiretorioRoot As String = ""
        Public DiretorioTemp As String = ""
        Public TipoPessoaPadrao As String = ""
    End Class

    Public HSIS As New CRSessao

    'Tela de login interno (troca de senha, desbloqueio do módulo)
    Public oLogin As CRLgnMgr80.CRLgnMgr

    'Nome antigo da sessão: o mesmo objeto que HSIS
    Public ReadOnly Property ZENTATRA() As CRSessao
        Get
            Return HSIS
        End Get
    End Property

    'Número do módulo do Ponto
    Private Const CT_MODULO As Short = 20

    ''' <summary>
    ''' Entrega a conexão da sessão ao objeto que a pede (BDConexao de cada classe).
    ''' </summary>
    Public Sub SetaConexao(ByRef pConexao As ADODB.Connection)
        pConexao = HSIS.BDConexao
    End Sub

    ''' <summary>
    ''' Entrada no sistema: abre a conexão com o banco a partir das configurações do programa,
    ''' identifica o usuário (SIS_USUARIO) e preenche HSIS. Devolve False quando o usuário não
    ''' existe ou desiste do login.
    ''' </summary>
    Public Function CR_fLogin() As Boolean
        Dim rs As ADODB.Recordset
        Dim cmd As ADODB.Command

        On Error GoTo Trata
        CR_fLogin = False

        With HSIS
            .BDClasse = My.Settings.BDClasse
            .BDConexao = New ADODB.Connection
            .BDConexao.ConnectionString = "Server=" & My.Settings.Servidor & ";Database=" & My.Settings.BancoDados & ";User ID=" & My.Settings.UsuarioBD & ";Password=" & My.Settings.SenhaBD
            .BDConexao.Open()

            .NroModulo = CT_MODULO
            .VERSAO = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
            .CustomID = My.Settings.CustomID
            .NroEstacao = fNroEstacao(Environment.MachineName)
            .DiretorioRoot = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(System.IO.Path.DirectorySeparatorChar) & System.IO.Path.DirectorySeparatorChar
            .DiretorioTemp = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "CtrPto")
            If Not System.IO.Directory.Exists(.DiretorioTemp) Then System.IO.Directory.CreateDirectory(.DiretorioTemp)
            .DiretorioTemp = .DiretorioTemp & System.IO.Path.DirectorySeparatorChar

            .UsrNome = UCase(My.Settings.Usuario)
        End With

        cmd = New ADODB.Command
        cmd.ActiveConnection = HSIS.BDConexao
        cmd.CommandText = "SELECT Nome, Senha, Nivel, PrivilegioNivel FROM SIS_USUARIO WHERE Codigo = ?"
        cmd.Parameters.Append(cmd.CreateParameter("u", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 30, HSIS.UsrNome))
        rs = cmd.Execute()
        If rs.EOF Then
            MsgBox("Usuário " & HSIS.UsrNome & " não cadastrado.", MsgBoxStyle.Critical, "Login")
            Exit Function
        End If
        HSIS.UsrNomeNivel = "" & rs.Fields("Nome").Value
        HSIS.UsrNivel = CShort(Val("" & rs.Fields("Nivel").Value))
        HSIS.UsrPrivilegioNivel = "" & rs.Fields("PrivilegioNivel").Value

        oLogin = New CRLgnMgr80.CRLgnMgr
        oLogin.BDClasse = HSIS.BDClasse
        oLogin.BDConexao = HSIS.BDConexao

        'Usuário com senha: confirma pela tela de login
        If ("" & rs.Fields("Senha").Value) <> "" Then
            Dim oPerfil As CRLgnMgr80.CRPerfil = oLogin.CR_LoginInterno(HSIS.UsrNome)
            If oPerfil Is Nothing Then Exit Function
            HSIS.UsrNome = oPerfil.CR_UserID
            HSIS.UsrNivel = oPerfil.CR_UserNivel
            HSIS.UsrNomeNivel = oPerfil.CR_UserNomeNivel
            HSIS.UsrPrivilegioNivel = oPerfil.CR_UserPrivilegioNivel
        End If
        rs.Close()

        CR_fLogin = True
        Exit Function

Trata:
        MsgBox("Erro na entrada do sistema: " & Err.Description, MsgBoxStyle.Critical, "Login")
        CR_fLogin = False
    End Function

    ''' <summary>
    ''' Número da estação: fixo para cada máquina (uma instância do módulo por estação), de 1 a
    ''' 32000. As tabelas temporárias dos relatórios são separadas por ele.
    ''' </summary>
    Private Function fNroEstacao(ByVal pMaquina As String) As Short
        Dim lSoma As Integer = 0
        Dim i As Integer
        For i = 1 To Len(pMaquina)
            lSoma = (lSoma * 31 + AscW(Mid(UCase(pMaquina), i, 1))) Mod 32000
        Next
        Return CShort(lSoma + 1)
    End Function

End Module
