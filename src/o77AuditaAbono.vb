Option Strict Off
Option Explicit On

'=========================================================
'== Trilha dos abonos (tabela CPA_AUDITA_ABONO): quem
'== abonou, quando, de que estação, e a ocorrência de
'== origem e a de destino do dia abonado de uma pessoa.
'== Cada abono grava uma linha nova, numerada por Index.
'=========================================================
Friend Class o77AuditaAbono

    ''' <summary>
    ''' ctObj is joined to the calling method's name to form the error source, as in
    ''' "o77AuditaAbono:Salva". ctErr is passed as the help-file argument of Err.Raise.
    ''' </summary>
    Private Const ctObj As String = "o77AuditaAbono:"
    Private Const ctErr As String = "HUMANUS"

    ''' <summary>
    ''' mCnx is set through BDConexao and mTipoBanco through BDClasse. mTipoBanco starts at -1,
    ''' meaning BDClasse has not been set yet. Both must be set before BuscaChave or Salva, or
    ''' sChecaConexao raises an error.
    ''' </summary>
    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1

    Public CodEmpresa As String = ""
    Public Filial As String = ""
    ' dd/mm/aaaa e hh:mm:ss
    Public DataOper As String = ""
    ''' <summary>
    ''' Salva writes HoraOper as the text it is given, while DataOper and DataAbonada go through
    ''' fBDData first.
    ''' </summary>
    Public HoraOper As String = ""
    Public DataAbonada As String = ""
    Public Estacao As Integer
    Public Competencia As Integer
    ''' <summary>
    ''' Together with CodEmpresa, this is the number BuscaChave looks up. Salva inserts without
    ''' checking it, so a caller that needs unused numbers asks BuscaChave first.
    ''' </summary>
    Public Index As Integer
    Public CodUser As String = ""
    Public NomeUser As String = ""
    Public TotalSet As Boolean
    Public CodPessoa As Integer
    Public TpPessAbonado As String = ""
    Public MatriculaAbonado As String = ""
    Public NomeAbonado As String = ""
    Public CodEmpLotac As String = ""
    Public CodLotacao As String = ""
    Public DescLotacao As String = ""
    Public CodOcorrOrig As Integer
    Public DescOcorrOrig As String = ""
    Public CodSindOcorrOrig As String = ""
    Public CodTpPessOcorrOrig As String = ""
    Public CodOcorrDest As Integer
    Public DescOcorrDest As String = ""
    ' Minutos e o mesmo valor em hh:mm.
    Public ValorHora As Double
    ''' <summary>
    ''' Salva stores this text as given. Nothing here derives it from ValorHora, so the caller keeps
    ''' the two in step.
    ''' </summary>
    Public ValorHoraTexto As String = ""
    Public CodJustificativa As Integer
    Public Justificativa As String = ""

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

    ''' <summary>
    ''' The connection is checked first, so a missing connection raises 1002 even when BDClasse was
    ''' never set (1020).
    ''' </summary>
    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' True quando a empresa já tem o abono de número Index.
    Public Function BuscaChave() As Boolean
        sChecaConexao("BuscaChave")
        ' Only CodEmpresa and Index form the key here; Filial, the person and the dates play no
        ' part, so the same Index under another company counts as free.
        Return fBDValor(mCnx, "SELECT COUNT(*) FROM CPA_AUDITA_ABONO WHERE caaCodEmpresa = ? AND caaIndex = ?", CodEmpresa, Index) > 0
    End Function

    Public Sub Salva()
        sChecaConexao("Salva")
        ' The 27 placeholders are filled by position, so the value list must follow the column
        ' list exactly. Adding a column means adding its "?" and its value at the same place.
        sBDExecuta(mCnx, "INSERT INTO CPA_AUDITA_ABONO (caaCodEmpresa, caaFilial, caaDataOper, caaHoraOper, caaDataAbonada, caaEstacao, caaCompetencia," &
                   " caaIndex, caaCodUser, caaNomeUser, caaCodPessoa, caaTpPessAbonado, caaMatriculaAbonado, caaNomeAbonado, caaCodEmpLotac, caaCodLotacao," &
                   " caaDescLotacao, caaCodOcorrOrig, caaDescOcorrOrig, caaCodSindOcorrOrig, caaCodTpPessOcorrOrig, caaCodOcorrDest, caaDescOcorrDest," &
                   " caaValorHora, caaValorHoraTexto, caaCodJustificativa, caaJustificativa)" &
                   " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                   CodEmpresa, Filial, fBDData(DataOper), HoraOper, fBDData(DataAbonada), Estacao, Competencia,
                   Index, CodUser, NomeUser, CodPessoa, TpPessAbonado, MatriculaAbonado, NomeAbonado, CodEmpLotac, CodLotacao,
                   DescLotacao, CodOcorrOrig, DescOcorrOrig, CodSindOcorrOrig, CodTpPessOcorrOrig, CodOcorrDest, DescOcorrDest,
                   ValorHora, ValorHoraTexto, CodJustificativa, Justificativa)
    End Sub

End Class
