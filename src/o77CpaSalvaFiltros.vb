Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso à tabela CPA_SALVA_FILTROS: consultas
'== salvas de uma tela (código e nome) e os seus filtros,
'== uma linha por campo e item (CampoFiltro, CampoIndex,
'== ConteudoFiltro). MontaSet abre a lista e LeProximo
'== anda nela; Retorno fica 0 enquanto há linha lida.
'=========================================================
Friend Class o77CpaSalvaFiltros

    Private Const ctObj As String = "o77CpaSalvaFiltros:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    ''' <summary>
    ''' MontaSet copies the rows out of the recordset so it can close it at once, and LeProximo then
    ''' walks them through mPos.
    ''' </summary>
    Private mLinhas As New List(Of Object())
    Private mPos As Integer

    Public NomeTela As String = ""
    Public CodConsulta As Integer
    Public NomeConsulta As String = ""
    Public CampoFiltro As String = ""
    Public CampoIndex As Integer
    Public ConteudoFiltro As String = ""
    ' True: MontaSet lista as consultas da tela; False: os filtros da consulta CodConsulta.
    Public TotalSet As Boolean
    ''' <summary>
    ''' Starts at 1, so before the first MontaSet it already reads as no row available.
    ''' </summary>
    Public Retorno As Short = 1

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
    ''' Raises 1002 without a connection and 1020 while BDClasse was never set; LeProximo skips this
    ''' check because it reads only the buffered rows.
    ''' </summary>
    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    Public Sub MontaSet()
        Dim oRs As ADODB.Recordset
        sChecaConexao("MontaSet")
        If TotalSet Then
            ' Grouping by code gives one row per saved consultation, and the filter columns are
            ' filled with empty values so LeProximo can read both result shapes the same way.
            oRs = fBDAbre(mCnx, "SELECT csfCodConsulta, MAX(csfNomeConsulta) AS csfNomeConsulta, '' AS csfCampoFiltro, 0 AS csfCampoIndex, '' AS csfConteudoFiltro" &
                          " FROM CPA_SALVA_FILTROS WHERE csfNomeTela = ? GROUP BY csfCodConsulta ORDER BY csfCodConsulta", NomeTela)
        Else
            ' The filter rows of one consultation come sorted by CampoIndex.
            oRs = fBDAbre(mCnx, "SELECT csfCodConsulta, csfNomeConsulta, csfCampoFiltro, csfCampoIndex, csfConteudoFiltro FROM CPA_SALVA_FILTROS" &
                          " WHERE csfNomeTela = ? AND csfCodConsulta = ? ORDER BY csfCampoIndex", NomeTela, CodConsulta)
        End If
        mLinhas = New List(Of Object())
        Do While Not oRs.EOF
            mLinhas.Add(New Object() {oRs.Fields("csfCodConsulta").Value, oRs.Fields("csfNomeConsulta").Value, oRs.Fields("csfCampoFiltro").Value,
                                      oRs.Fields("csfCampoIndex").Value, oRs.Fields("csfConteudoFiltro").Value})
            oRs.MoveNext()
        Loop
        oRs.Close()
        ' Set to -1 so the LeProximo call below advances to index 0; with no rows, that call sets
        ' Retorno to 1 at once.
        mPos = -1
        LeProximo()
    End Sub

    Public Sub LeProximo()
        Dim vLinha() As Object
        mPos += 1
        ' Past the end, the public fields keep the last row's values, and only Retorno signals
        ' that nothing new was read.
        If mPos >= mLinhas.Count Then
            Retorno = 1
            Exit Sub
        End If
        vLinha = mLinhas(mPos)
        ' Prefixing 0 turns NULL into 0, while a stored 5 becomes "05" and converts to 5.
        CodConsulta = CInt(0 & vLinha(0))
        NomeConsulta = "" & vLinha(1)
        CampoFiltro = "" & vLinha(2)
        CampoIndex = CInt(0 & vLinha(3))
        ConteudoFiltro = "" & vLinha(4)
        Retorno = 0
    End Sub

    ' Próximo código de consulta livre da tela.
    Public ReadOnly Property ConsultaProxIncl() As Integer
        Get
            sChecaConexao("ConsultaProxIncl")
            ' MAX over no rows gives NULL, so "0" & NULL yields 0 and the result is 1; when the
            ' highest code is 7, "07" gives 7 and the result is 8.
            Return CInt(0 & fBDValor(mCnx, "SELECT MAX(csfCodConsulta) FROM CPA_SALVA_FILTROS WHERE csfNomeTela = ?", NomeTela)) + 1
        End Get
    End Property

    ' Próximo CampoIndex livre da consulta.
    Public ReadOnly Property CampoProxIncl() As Integer
        Get
            sChecaConexao("CampoProxIncl")
            ' The same rule applies per consultation, so the first filter of a new consultation
            ' gets index 1.
            Return CInt(0 & fBDValor(mCnx, "SELECT MAX(csfCampoIndex) FROM CPA_SALVA_FILTROS WHERE csfNomeTela = ? AND csfCodConsulta = ?", NomeTela, CodConsulta)) + 1
        End Get
    End Property

    ' True quando a linha (tela, consulta, campo, índice) já existe.
    Public ReadOnly Property BuscaChave() As Boolean
        Get
            sChecaConexao("BuscaChave")
            ' Uses the current values of the four public key fields, so set them before reading
            ' this property.
            Return fBDValor(mCnx, "SELECT COUNT(*) FROM CPA_SALVA_FILTROS WHERE csfNomeTela = ? AND csfCodConsulta = ? AND csfCampoFiltro = ? AND csfCampoIndex = ?",
                            NomeTela, CodConsulta, CampoFiltro, CampoIndex) > 0
        End Get
    End Property

    ' 1 inclui a linha; 2 altera a que existe.
    Public Sub Salva(ByVal pModo As Short)
        sChecaConexao("Salva")
        ' Any pModo other than 1 takes the update branch.
        If pModo = 1 Then
            sBDExecuta(mCnx, "INSERT INTO CPA_SALVA_FILTROS (csfNomeTela, csfCodConsulta, csfNomeConsulta, csfCampoFiltro, csfCampoIndex, csfConteudoFiltro)" &
                       " VALUES (?, ?, ?, ?, ?, ?)", NomeTela, CodConsulta, NomeConsulta, CampoFiltro, CampoIndex, ConteudoFiltro)
        Else
            ' Only the name and content change, since the four key fields select the row; when no
            ' row matches, nothing is updated and no error is raised.
            sBDExecuta(mCnx, "UPDATE CPA_SALVA_FILTROS SET csfNomeConsulta = ?, csfConteudoFiltro = ?" &
                       " WHERE csfNomeTela = ? AND csfCodConsulta = ? AND csfCampoFiltro = ? AND csfCampoIndex = ?",
                       NomeConsulta, ConteudoFiltro, NomeTela, CodConsulta, CampoFiltro, CampoIndex)
        End If
    End Sub

    ' Apaga a consulta CodConsulta da tela, com todos os seus filtros.
    Public Sub Exclui()
        sChecaConexao("Exclui")
        ' Removes every row of the consultation, whatever its CampoFiltro and CampoIndex.
        sBDExecuta(mCnx, "DELETE FROM CPA_SALVA_FILTROS WHERE csfNomeTela = ? AND csfCodConsulta = ?", NomeTela, CodConsulta)
    End Sub

End Class
