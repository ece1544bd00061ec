Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso à tabela CPA_REL_AUS, a tabela de
'== trabalho do relatório de ausências: as faltas
'== (ocorrência 6) de um dia, uma linha por pessoa, com as
'== linhas de cada estação separadas pelo NroEstacao.
'=========================================================
Friend Class o77CadAusencia

    Private Const ctObj As String = "o77CadAusencia:"
    Private Const ctErr As String = "HUMANUS"
    Private Const ctOcorrFaltas As Short = 6

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1

    Public Property BDConexao() As ADODB.Connection
        Get
            Return mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' Apaga as linhas da estação.
    Public Sub Exclui(ByVal pAusencia As o77Ausencia)
        sChecaConexao("Exclui")
        sBDExecuta(mCnx, "DELETE FROM CPA_REL_AUS WHERE NroEstacao = ?", pAusencia.NroEstacao)
    End Sub

    ' Grava para a estação os dias pData com falta: de todas as empresas com "000", senão só da
    ' empresa; de todas as pessoas com pCodPessoa 0, senão só dela.
    Public Sub sGeraDados(ByVal pData As String, ByVal pCodEmpresa As String, ByVal pCodPessoa As Integer)
        sChecaConexao("sGeraDados")
        sBDExecuta(mCnx, "INSERT INTO CPA_REL_AUS (NroEstacao, CodPessoa, Competencia, Indice)" &
                   " SELECT DISTINCT ?, I.CodPessoa, I.Competencia, I.Indice" &
                   " FROM CPA_IMAGEM_PONTO I, CPA_OCORRENCIA_PONTO O" &
                   " WHERE O.CodPessoa = I.CodPessoa AND O.Competencia = I.Competencia AND O.Indice = I.Indice" &
                   " AND O.CodOcorrencia = ? AND I.DataMarcada = ?" &
                   " AND (? = 0 OR I.CodPessoa = ?)" &
                   " AND (? = '000' OR EXISTS (SELECT 1 FROM MATRICULA_EXTERNA M WHERE M.mteCodPessoa = I.CodPessoa AND M.mteCodEmpresa = ?))",
                   HSIS.NroEstacao, ctOcorrFaltas, fBDData(pData), pCodPessoa, pCodPessoa, pCodEmpresa, pCodEmpresa)
    End Sub

End Class
