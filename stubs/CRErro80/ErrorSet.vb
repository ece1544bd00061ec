' Stands in for the maker's error library CRErro80 (ErrorSet): shows the program's numbered
' messages and run-time errors in a message box and hands back the button the user pressed.
Namespace CRErro80

    Public Enum crEnumErroCriticidade
        Cr16Critico = 16
    End Enum

    ' Kind of message that screens write without a name: 1 is a numbered notice.
    Public Module crErroGlobais
        Public Const crAvisoServidor As Integer = 1
    End Module

    Public Class ErrorSet

        ' Shows a numbered message (pTipo 1) or an error with its description (pTipo 0).
        Public Function CR_ExibeErros(ByVal pCodErro As Integer, ByVal pDescricao As String, ByVal pEstilo As Integer, ByVal pTitulo As String, Optional ByVal pTipo As Integer = 0) As Short
            Return Mostra(Texto(pCodErro, pDescricao, pTipo), pEstilo, pTitulo)
        End Function

        Public Function CR_Msg(ByVal pCodMsg As Integer, ByVal pEstilo As Integer, ByVal pTitulo As String) As Short
            Return Mostra(Texto(pCodMsg, "", 1), pEstilo, pTitulo)
        End Function

        ' Style 0 asks Abort/Retry/Ignore; the caller resumes on Ignore (5) or retries on Retry (4).
        Public Function CR_TrataErros(ByVal pCodErro As Integer, ByVal pDescricao As String, ByVal pEstilo As Integer, ByVal pTitulo As String) As Short
            If pEstilo = 0 Then pEstilo = MsgBoxStyle.Critical Or MsgBoxStyle.AbortRetryIgnore
            Return Mostra(Texto(pCodErro, pDescricao, 0), pEstilo, pTitulo)
        End Function

        Public Sub CR_Handler(ByVal pNumero As Integer, ByVal pOrigem As String, ByVal pDescricao As String, ByVal pRotina As String, ByVal pTela As String)
            Mostra(Texto(pNumero, pDescricao, 0) & vbCrLf & vbCrLf & pTela & " - " & pRotina & If(pOrigem = "", "", " (" & pOrigem & ")"), MsgBoxStyle.Critical, pTela)
        End Sub

        ' This stand-in opens no static message window, so there is none to hide.
        Public Sub CR_HideStaticMsg(ByVal pMsg As String)
        End Sub

        Private Function Mostra(ByVal pTexto As String, ByVal pEstilo As Integer, ByVal pTitulo As String) As Short
            Return CShort(MsgBox(pTexto, CType(pEstilo, MsgBoxStyle), pTitulo))
        End Function

        Private Function Texto(ByVal pCodigo As Integer, ByVal pDescricao As String, ByVal pTipo As Integer) As String
            Dim sMsg As String = Mensagem(pCodigo)
            If sMsg = "" Then
                sMsg = If(pTipo = 1, "Mensagem " & pCodigo, "Erro " & pCodigo)
                If pDescricao <> "" Then sMsg = sMsg & ": " & pDescricao
            ElseIf pDescricao <> "" Then
                sMsg = sMsg & vbCrLf & pDescricao
            End If
            Return sMsg
        End Function

        ' The program's numbered messages, as the screens use them.
        Private Shared Function Mensagem(ByVal pCodigo As Integer) As String
            Select Case pCodigo
                Case 12 : Return "Confirma a exclusão do registro?"
                Case 13, 167 : Return "Informe o código do horário."
                Case 15 : Return "Erro na gravação do lote."
                Case 22 : Return "Data inválida."
                Case 24 : Return "Campo obrigatório não informado ou com valor inválido."
                Case 30 : Return "Máscara de edição do CNPJ não encontrada."
                Case 31 : Return "Máscara de edição do CEI não encontrada."
                Case 45 : Return "Registro já existe."
                Case 47, 48 : Return "Código de rubrica inválido."
                Case 93 : Return "Rubrica não cadastrada."
                Case 126 : Return "Informe o grupo de rubricas."
                Case 130 : Return "Informe a competência."
                Case 132, 577 : Return "Selecione ao menos uma filial."
                Case 152 : Return "Informe a descrição."
                Case 168 : Return "Ano inválido."
                Case 173 : Return "Rubrica não definida para a folha."
                Case 238 : Return "A data inicial não pode ser maior que a data final."
                Case 267 : Return "Selecione ao menos uma folha."
                Case 309 : Return "Existem registros que dependem deste fabricante. A exclusão não é permitida."
                Case 462 : Return "Folha encerrada para a competência."
                Case 514 : Return "Valor numérico inválido."
                Case 535 : Return "Competência inválida."
                Case 559 : Return "Usuário sem acesso à lotação."
                Case 701 : Return "Informe o código."
                Case 702 : Return "Houve alterações. Deseja gravá-las?"
                Case 703 : Return "O ano final não pode ser menor que o ano inicial."
                Case 725 : Return "Feche todas as janelas antes de selecionar outra empresa."
                Case 816 : Return "Selecione uma empresa."
                Case 952 : Return "Processo interrompido pelo usuário."
                Case 953 : Return "O tempo de exibição deve estar entre 1 e 255 segundos."
                Case 954 : Return "Tipo de comunicação não disponível."
                Case 956, 966 : Return "Horário sem jornada cadastrada."
                Case 959, 972 : Return "Informe o crachá."
                Case 960 : Return "Horário inválido."
                Case 961 : Return "Confirma a operação?"
                Case 963 : Return "Hora inválida."
                Case 964 : Return "Marque entrada e/ou saída."
                Case 965 : Return "O valor não pode ser maior que 20."
                Case 967 : Return "Crachá já está em uso."
                Case 968 : Return "Parâmetros do ponto não cadastrados."
                Case 969 : Return "Número inicial inválido."
                Case 970 : Return "Informe a quantidade de crachás."
                Case 971 : Return "Já existem crachás cadastrados no intervalo."
                Case 973, 984 : Return "Selecione o arquivo."
                Case 974 : Return "Arquivo vazio."
                Case 977 : Return "Parâmetros de cálculo da folha não encontrados."
                Case 978 : Return "Informe a razão social."
                Case 980 : Return "Informe a denominação."
                Case 983 : Return "Layout inválido no nome do arquivo."
                Case 985 : Return "Informe o equipamento."
                Case 986 : Return "Sistema inconsistente."
                Case 1002 : Return "Conexão com o banco de dados não definida."
                Case 1019 : Return "Erro no comando SQL."
                Case 1020 : Return "Tipo de banco de dados não definido."
            End Select
            Return ""
        End Function

    End Class

End Namespace
