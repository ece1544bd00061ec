Option Strict Off
Option Explicit On

'=========================================================
'== Lote de lançamentos da folha (tabela MOVIMENTO_LOTE)
'== que a exportação do movimento apurado grava por
'== empresa: folha, competência, vigência, quantidade de
'== lançamentos e total. MontaSet procura o lote (Retorno
'== 0 achou, 1 não existe); Salva(pAnulada) inclui ou
'== atualiza (Retorno 0 gravou, 15 erro na gravação).
'=========================================================
Friend Class oMovimLote

    ''' <summary>
    ''' This is the backing store of BD. MontaSet and Salva run every statement through it, so BD
    ''' has to be set before either is called; otherwise Nothing is what they pass on.
    ''' </summary>
    Private mCnx As ADODB.Connection

    Public TipoBanco As Short = -1
    Public CodEmpresa As String = ""
    Public TipoFolha As String = ""
    ''' <summary>
    ''' TipoFolhaSecund is part of the key in ctChave but TipoFolha is not. Two lots that differ
    ''' only in TipoFolha are therefore the same lot to MontaSet and Salva, and saving one replaces
    ''' the other.
    ''' </summary>
    Public TipoFolhaSecund As String = ""
    Public DataCompetencia As Integer
    ' dd/mm/aaaa
    Public DtInicVigencia As String = ""
    Public DtFimVigencia As String = ""
    Public CodLote As String = ""
    Public DenomLote As String = ""
    Public QtdeLancamento As Integer
    Public TotalLote As Double
    ''' <summary>
    ''' If the count query in MontaSet throws, Retorno keeps whatever value it had before. Read it
    ''' right after each call.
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

    ''' <summary>
    ''' The four ? markers are positional, so every call passes CodEmpresa, TipoFolhaSecund,
    ''' DataCompetencia and CodLote in this order. The DELETE in Salva uses the same key, so it
    ''' removes the rows MontaSet counts.
    ''' </summary>
    Private Const ctChave As String = " WHERE mltCodEmpresa = ? AND mltTipoFolhaSecund = ? AND mltDataCompetencia = ? AND mltCodLote = ?"

    Public Sub MontaSet()
        ' Prefixing "0" makes a missing result read as zero. A count of 3 gives "03", which CInt
        ' turns into 3, so Retorno is 0. No value gives "0", so Retorno is 1.
        Retorno = If(CInt(0 & fBDValor(mCnx, "SELECT COUNT(*) FROM MOVIMENTO_LOTE" & ctChave, CodEmpresa, TipoFolhaSecund, DataCompetencia, CodLote)) > 0, 0, 1)
    End Sub

    ''' <summary>
    ''' Deleting any row with the same key and then inserting lets one call both create and update a
    ''' lot. pAnulada is written to mltAnulada as given.
    ''' </summary>
    Public Sub Salva(ByVal pAnulada As Short)
        Retorno = 0
        Try
            sBDExecuta(mCnx, "DELETE FROM MOVIMENTO_LOTE" & ctChave, CodEmpresa, TipoFolhaSecund, DataCompetencia, CodLote)
            sBDExecuta(mCnx, "INSERT INTO MOVIMENTO_LOTE (mltCodEmpresa, mltTipoFolha, mltTipoFolhaSecund, mltDataCompetencia, mltDtInicVigencia, mltDtFimVigencia," &
                       " mltCodLote, mltDenomLote, mltQtdeLancamento, mltTotalLote, mltAnulada) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                       CodEmpresa, TipoFolha, TipoFolhaSecund, DataCompetencia, fBDData(DtInicVigencia), fBDData(DtFimVigencia),
                       CodLote, DenomLote, QtdeLancamento, TotalLote, pAnulada)
        Catch ex As Exception
            ' An exception from either statement stops here and is not rethrown, so callers learn
            ' of the failure only through Retorno 15.
            Retorno = 15
        End Try
    End Sub

End Class
