Option Strict Off
Option Explicit On

'=========================================================
'== Lançamento da folha (tabela MOVIMENTO) que a exportação
'== do movimento apurado grava: pessoa, folha, competência
'== (AAAAMM), rubrica, referência e valor. Com SomaMovim a
'== rubrica que a pessoa já tem na folha e competência
'== soma referência e valor; sem ele o lançamento da mesma
'== data é substituído. Retorno: 0 gravou, senão o erro.
'=========================================================
Friend Class o76Movimento

    ''' <summary>
    ''' Set through BD. When it is Nothing, Salva raises error 1002, which ends up in Retorno.
    ''' </summary>
    Private mCnx As ADODB.Connection

    Public TipoBanco As Short = -1
    Public CodEmpresa As String = ""
    Public CodPessoa As Integer
    Public TipoFolha As String = ""
    ''' <summary>
    ''' The key of an entry uses TipoFolhaSecund; TipoFolha is only stored on insert.
    ''' </summary>
    Public TipoFolhaSecund As String = ""
    Public DataCompetencia As Integer
    ' dd/mm/aaaa
    Public DtInicVigencial As String = ""
    Public DtFimVigencia As String = ""
    Public DtLancamento As String = ""
    ''' <summary>
    ''' Salva overwrites this with the next sequence of the key, except after a summing update.
    ''' </summary>
    Public NroSequencial As Integer
    Public CodLotacao As String = ""
    Public CodCentroCusto As String = ""
    Public NroMatrExterno As String = ""
    Public NroFilial As String = ""
    Public CodRubrica As Integer
    Public Referencia As Double
    Public Valor As Double
    Public NroRegistro As Integer
    Public IdentProces As String = ""
    Public SomaMovim As Boolean
    ''' <summary>
    ''' 0 after a write; otherwise the error number of the failure, or -1 when none is set.
    ''' </summary>
    Public Retorno As Integer

    Public Property BD() As ADODB.Connection
        Get
            Return mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public Sub Salva()
        ' Person, competence, secondary payroll type and item: the count, update, delete and MAX
        ' steps all work on the same rows through this key.
        Const ctChave As String = " WHERE movCodPessoa = ? AND movDataCompetencia = ? AND movTipoFolhaSecund = ? AND movCodRubrica = ?"
        Dim vSeq As Object

        Retorno = 0
        Try
            If mCnx Is Nothing Then Err.Raise(1002, "o76Movimento:Salva", Nothing, "HUMANUS")
            ' AndAlso runs the count only when summing. Example: a row with reference 10 and value
            ' 100, plus a new 2 and 30, becomes 12 and 130. Every row of the key is increased and
            ' nothing is inserted.
            If SomaMovim AndAlso fBDValor(mCnx, "SELECT COUNT(*) FROM MOVIMENTO" & ctChave, CodPessoa, DataCompetencia, TipoFolhaSecund, CodRubrica) > 0 Then
                sBDExecuta(mCnx, "UPDATE MOVIMENTO SET movReferencia = movReferencia + ?, movValor = movValor + ?" & ctChave,
                           Referencia, Valor, CodPessoa, DataCompetencia, TipoFolhaSecund, CodRubrica)
                Exit Sub
            End If
            ' Without SomaMovim, the entries of the key with the same DtLancamento are deleted, so
            ' a rerun replaces them while other dates stay. With SomaMovim and no row yet, this
            ' step is skipped and a plain insert follows.
            If Not SomaMovim Then
                sBDExecuta(mCnx, "DELETE FROM MOVIMENTO" & ctChave & " AND movDtLancamento = ?",
                           CodPessoa, DataCompetencia, TipoFolhaSecund, CodRubrica, fBDData(DtLancamento))
            End If
            vSeq = fBDValor(mCnx, "SELECT MAX(movNroSequencial) FROM MOVIMENTO" & ctChave, CodPessoa, DataCompetencia, TipoFolhaSecund, CodRubrica)
            ' MAX gives Null when there are no rows, and 0 & Null is "0", so the first entry gets
            ' 1. With a max of 3, "03" gives 4.
            NroSequencial = CInt(0 & vSeq) + 1
            ' Eighteen placeholders, filled in the order of the column list, with the dates passed
            ' through fBDData.
            sBDExecuta(mCnx, "INSERT INTO MOVIMENTO (movCodEmpresa, movCodPessoa, movTipoFolha, movTipoFolhaSecund, movDataCompetencia, movDtInicVigencia," &
                       " movDtFimVigencia, movDtLancamento, movNroSequencial, movCodLotacao, movCodCentroCusto, movNroMatrExterno, movNroFilial," &
                       " movCodRubrica, movReferencia, movValor, movNroRegistro, movIdentProces) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                       CodEmpresa, CodPessoa, TipoFolha, TipoFolhaSecund, DataCompetencia, fBDData(DtInicVigencial),
                       fBDData(DtFimVigencia), fBDData(DtLancamento), NroSequencial, CodLotacao, CodCentroCusto, NroMatrExterno, NroFilial,
                       CodRubrica, Referencia, Valor, NroRegistro, IdentProces)
        Catch ex As Exception
            ' Err.Number carries the raised error, such as 1002 for a missing connection; when it
            ' is 0, -1 still marks the failure.
            Retorno = If(Err.Number <> 0, Err.Number, -1)
        End Try
    End Sub

End Class
