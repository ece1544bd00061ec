Option Strict Off
Option Explicit On

'=========================================================
'== Leitura da Tabela TIPO_PESSOA (tipos de pessoa), um
'== registro por vez: MontaSet abre o conjunto e lê o
'== primeiro, LeProximo lê o seguinte; Retorno 0 quer dizer
'== registro lido, 1 fim do conjunto. Sem SetTotal, o
'== conjunto é só o tipo CodTipoPessoa.
'=========================================================
Friend Class o77TipoPessoa

    Public BD As ADODB.Connection
    Public SetTotal As Boolean
    Public Retorno As Short = 1
    Public CodTipoPessoa As String = ""
    Public Denominacao As String = ""

    Private mRs As ADODB.Recordset

    Public Sub MontaSet()
        If SetTotal Then
            mRs = fBDAbre(BD, "SELECT tppCodTipoPessoa, tppDenominacao FROM TIPO_PESSOA ORDER BY tppCodTipoPessoa")
        Else
            mRs = fBDAbre(BD, "SELECT tppCodTipoPessoa, tppDenominacao FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", CodTipoPessoa)
        End If
        sLeRegistro()
    End Sub

    Public Sub LeProximo()
        mRs.MoveNext()
        sLeRegistro()
    End Sub

    Private Sub sLeRegistro()
        If mRs.EOF Then
            Retorno = 1
            mRs.Close()
            Exit Sub
        End If
        Retorno = 0
        CodTipoPessoa = "" & mRs.Fields("tppCodTipoPessoa").Value
        Denominacao = "" & mRs.Fields("tppDenominacao").Value
    End Sub

End Class
