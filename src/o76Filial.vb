Option Strict Off
Option Explicit On

'=========================================================
'== Leitura da Tabela FILIAL, um registro por vez: MontaSet
'== abre o conjunto e lê o primeiro, LeProximo lê o
'== seguinte; Retorno 0 quer dizer registro lido, 1 fim do
'== conjunto. Habilitado diferente de 0 deixa só as filiais
'== habilitadas; sem TotalSet, só a filial NroFilial.
'=========================================================
Friend Class o76Filial

    Public BDConexao As ADODB.Connection
    Public BDClasse As Short = -1
    Public CodEmpresa As String = ""
    Public TotalSet As Boolean
    Public Habilitado As Short
    Public Retorno As Short = 1
    Public NroFilial As Integer
    Public NomeFilial As String = ""
    Public CGCCompleto As String = ""
    Public CEINumero As String = ""

    Private mRs As ADODB.Recordset

    Public Sub MontaSet()
        Dim sSQL As String = "SELECT filNroFilial, filNomeFilial, filCGCCompleto, filCEINumero FROM FILIAL WHERE filCodEmpresa = ?"
        If Habilitado <> 0 Then sSQL = sSQL & " AND (filHabilitado = 0 OR filHabilitado IS NULL)"
        If TotalSet Then
            mRs = fBDAbre(BDConexao, sSQL & " ORDER BY filNroFilial", CodEmpresa)
        Else
            mRs = fBDAbre(BDConexao, sSQL & " AND filNroFilial = ?", CodEmpresa, NroFilial)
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
        NroFilial = CInt(0 & mRs.Fields("filNroFilial").Value)
        NomeFilial = "" & mRs.Fields("filNomeFilial").Value
        CGCCompleto = "" & mRs.Fields("filCGCCompleto").Value
        CEINumero = "" & mRs.Fields("filCEINumero").Value
    End Sub

End Class
