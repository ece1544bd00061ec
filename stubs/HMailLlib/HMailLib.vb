' Stands in for the maker's e-mail library HMailLlib: the program only queues messages, which the
' e-mail server (Utilitários > Inicializar servidor de e-mails) sends. The queue is the table
' EML_EMAIL_ENVIO; nothing here sends mail.
Namespace HMailLlib

    ' A message prepared for the queue; the program declares one and fills nothing.
    Public Class TP_Envio
    End Class

    Public Class HMailLib

        Private ReadOnly mCnx As ADODB.Connection

        Public Sub New(ByVal pConexao As ADODB.Connection)
            mCnx = pConexao
        End Sub

        Public Sub AdicionarNaFilaEnvio(ByVal pCodEmpresa As String, ByVal pNroEstacao As Integer, ByVal pNomeEmpresa As String,
                                        ByVal pPara As String, ByVal pAssunto As String, ByVal pMensagem As String,
                                        ByVal pTipo As Integer, ByVal pNroModulo As Integer, ByVal pHtml As Boolean)
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = mCnx
            cmd.CommandText = "INSERT INTO EML_EMAIL_ENVIO (eeeCodEmpresa, eeeNroEstacao, eeeNomeEmpresa, eeePara, eeeAssunto," &
                " eeeMensagem, eeeTipo, eeeNroModulo, eeeHtml, eeeDataInclusao, eeeEnviado) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0)"
            With cmd.Parameters
                .Append(cmd.CreateParameter("e", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, pCodEmpresa))
                .Append(cmd.CreateParameter("s", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, pNroEstacao))
                .Append(cmd.CreateParameter("n", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 100, pNomeEmpresa))
                .Append(cmd.CreateParameter("p", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1000, pPara))
                .Append(cmd.CreateParameter("a", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, pAssunto))
                .Append(cmd.CreateParameter("m", ADODB.DataTypeEnum.adLongVarChar, ADODB.ParameterDirectionEnum.adParamInput, 0, pMensagem))
                .Append(cmd.CreateParameter("t", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, pTipo))
                .Append(cmd.CreateParameter("o", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, pNroModulo))
                .Append(cmd.CreateParameter("h", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, If(pHtml, 1, 0)))
                .Append(cmd.CreateParameter("d", ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, Now))
            End With
            cmd.Execute()
        End Sub

    End Class

End Namespace
