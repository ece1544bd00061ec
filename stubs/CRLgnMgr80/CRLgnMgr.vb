' Stands in for the maker's sign-in library CRLgnMgr80: a plain sign-in over SIS_USUARIO
' (Codigo, Nome, Senha, Nivel, PrivilegioNivel) and the change of a user's password.
Namespace CRLgnMgr80

    ' The signed-in user: level (0 supervisor), name and general privilege string.
    Public Class CRPerfil
        Public CR_UserID As String = ""
        Public CR_UserNivel As Short
        Public CR_UserNomeNivel As String = ""
        Public CR_UserPrivilegioNivel As String = ""
    End Class

    Public Class CRLgnMgr

        Public BDConexao As ADODB.Connection
        Public BDClasse As Short

        ' Asks the password of pUsuario; Nothing when cancelled.
        Public Function CR_LoginInterno(ByVal pUsuario As String) As CRPerfil
            Return Entra(pUsuario, False)
        End Function

        ' Asks user and password, pUsuario offered; Nothing when cancelled.
        Public Function CR_LoginInternoFlexivel(ByVal pUsuario As String) As CRPerfil
            Return Entra(pUsuario, True)
        End Function

        Public Function CR_TrocaSenha(ByVal pUsuario As String) As Boolean
            Do
                Dim v() As String = Pergunta("Troca de Senha - " & pUsuario, {"Senha atual", "Nova senha", "Confirmação"}, {"", "", ""}, {True, True, True}, {False, False, False})
                If v Is Nothing Then Return False
                If SenhaUsuario(pUsuario) <> v(0) Then
                    MsgBox("Senha atual não confere.", MsgBoxStyle.Critical, "Troca de Senha")
                ElseIf v(1) <> v(2) Then
                    MsgBox("A confirmação não confere com a nova senha.", MsgBoxStyle.Critical, "Troca de Senha")
                Else
                    Executa("UPDATE SIS_USUARIO SET Senha = ? WHERE Codigo = ?", v(1), UCase(pUsuario))
                    Return True
                End If
            Loop
        End Function

        Private Function Entra(ByVal pUsuario As String, ByVal pMudaUsuario As Boolean) As CRPerfil
            Do
                Dim v() As String = Pergunta("Acesso ao Sistema", {"Usuário", "Senha"}, {pUsuario, ""}, {False, True}, {Not pMudaUsuario, False})
                If v Is Nothing Then Return Nothing
                Dim rs As ADODB.Recordset = Executa("SELECT Codigo, Nome, Senha, Nivel, PrivilegioNivel FROM SIS_USUARIO WHERE Codigo = ?", UCase(Trim(v(0))))
                If Not rs.EOF AndAlso ("" & rs.Fields("Senha").Value) = v(1) Then
                    Dim oPerfil As New CRPerfil
                    oPerfil.CR_UserID = Trim("" & rs.Fields("Codigo").Value)
                    oPerfil.CR_UserNivel = CShort(Val("" & rs.Fields("Nivel").Value))
                    oPerfil.CR_UserNomeNivel = "" & rs.Fields("Nome").Value
                    oPerfil.CR_UserPrivilegioNivel = "" & rs.Fields("PrivilegioNivel").Value
                    rs.Close()
                    Return oPerfil
                End If
                rs.Close()
                pUsuario = v(0)
                MsgBox("Usuário ou senha inválidos.", MsgBoxStyle.Critical, "Acesso ao Sistema")
            Loop
        End Function

        Private Function SenhaUsuario(ByVal pUsuario As String) As String
            Dim rs As ADODB.Recordset = Executa("SELECT Senha FROM SIS_USUARIO WHERE Codigo = ?", UCase(pUsuario))
            SenhaUsuario = If(rs.EOF, Nothing, "" & rs.Fields("Senha").Value)
            rs.Close()
        End Function

        Private Function Executa(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = BDConexao
            cmd.CommandText = pSQL
            For Each v As Object In pValores
                cmd.Parameters.Append(cmd.CreateParameter("p", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
            Next
            Return cmd.Execute()
        End Function

        ' A small dialog of labelled boxes; the typed values, or Nothing when cancelled.
        Private Shared Function Pergunta(ByVal pTitulo As String, ByVal pRotulos() As String, ByVal pValores() As String, ByVal pSenha() As Boolean, ByVal pSoLeitura() As Boolean) As String()
            Dim frm As New Form With {.Text = pTitulo, .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False, .MinimizeBox = False,
                                      .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(320, 50 + 30 * pRotulos.Length)}
            Dim caixas(pRotulos.Length - 1) As TextBox
            For i As Integer = 0 To pRotulos.Length - 1
                frm.Controls.Add(New Label With {.Text = pRotulos(i), .Location = New Point(10, 13 + 30 * i), .AutoSize = True})
                caixas(i) = New TextBox With {.Text = pValores(i), .Location = New Point(110, 10 + 30 * i), .Width = 200, .UseSystemPasswordChar = pSenha(i), .ReadOnly = pSoLeitura(i)}
                frm.Controls.Add(caixas(i))
            Next
            Dim cmdOk As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(150, 15 + 30 * pRotulos.Length)}
            Dim cmdCancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(235, 15 + 30 * pRotulos.Length)}
            frm.Controls.AddRange(New Control() {cmdOk, cmdCancela})
            frm.AcceptButton = cmdOk
            frm.CancelButton = cmdCancela
            frm.ActiveControl = Array.Find(caixas, Function(c) Not c.ReadOnly)
            If frm.ShowDialog() <> DialogResult.OK Then Return Nothing
            Return Array.ConvertAll(caixas, Function(c) c.Text)
        End Function

    End Class

End Namespace
