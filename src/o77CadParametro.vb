Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso às tabelas CPA_PARAMETRO (parâmetros
'== por empresa; "000" vale para todas) e
'== CPA_PARAMETRO_SIND (valores de um sindicato que
'== sobrepõem os da empresa).
'=========================================================
Friend Class o77CadParametro

    Private Const ctObj As String = "o77CadParametro:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    Private mParametros As New Collection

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

    ' Lida pelo índice (de 1 a Count).
    Public ReadOnly Property Parametros() As Collection
        Get
            Return mParametros
        End Get
    End Property

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' Os parâmetros da empresa; para um código que a empresa não tem, o global ("000").
    ' Código 0 carrega todos; senão só aquele.
    Public Sub Carrega(ByVal pCodEmpresa As String, ByVal pCodigo As Short)
        Dim oRs As ADODB.Recordset
        Dim oParam As o77Parametro
        Dim sChave As String

        sChecaConexao("Carrega")
        mParametros = New Collection
        If Trim(pCodEmpresa) = "" Then pCodEmpresa = "000"
        ' A linha da empresa vem antes da global do mesmo código.
        oRs = fBDAbre(mCnx, "SELECT CodEmpresa, Codigo, Descricao, Valor FROM CPA_PARAMETRO" &
                      " WHERE (CodEmpresa = ? OR CodEmpresa = '000') AND (? = 0 OR Codigo = ?)" &
                      " ORDER BY Codigo, CASE WHEN CodEmpresa = ? THEN 0 ELSE 1 END", pCodEmpresa, pCodigo, pCodigo, pCodEmpresa)
        Do While Not oRs.EOF
            sChave = "P" & CStr(oRs.Fields("Codigo").Value)
            If Not mParametros.Contains(sChave) Then
                oParam = New o77Parametro
                With oParam
                    .CodEmpresa = "" & oRs.Fields("CodEmpresa").Value
                    .Codigo = CShort(oRs.Fields("Codigo").Value)
                    .Descricao = "" & oRs.Fields("Descricao").Value
                    .Valor = "" & oRs.Fields("Valor").Value
                End With
                mParametros.Add(oParam, sChave)
            End If
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

    ' Os valores do sindicato (CPA_PARAMETRO_SIND).
    Public Sub CarregaSind(ByVal pCodSindicato As String)
        Dim oRs As ADODB.Recordset
        Dim oParam As o77Parametro

        sChecaConexao("CarregaSind")
        mParametros = New Collection
        oRs = fBDAbre(mCnx, "SELECT Codigo, Valor FROM CPA_PARAMETRO_SIND WHERE Sindicato = ? ORDER BY Codigo", "" & pCodSindicato)
        Do While Not oRs.EOF
            oParam = New o77Parametro
            With oParam
                .Codigo = CShort(oRs.Fields("Codigo").Value)
                .Valor = "" & oRs.Fields("Valor").Value
            End With
            mParametros.Add(oParam)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

    ' Valor do parâmetro para a empresa da sessão (ou o global); "" sem parâmetro.
    Public Function BuscaParametro(ByVal pCodigo As Short) As String
        sChecaConexao("BuscaParametro")
        Return "" & fBDValor(mCnx, "SELECT Valor FROM CPA_PARAMETRO WHERE Codigo = ? AND (CodEmpresa = ? OR CodEmpresa = '000')" &
                             " ORDER BY CASE WHEN CodEmpresa = ? THEN 0 ELSE 1 END", pCodigo, HSIS.CodEmpresa, HSIS.CodEmpresa)
    End Function

    ' Grava o valor do parâmetro da empresa (inclui a linha que ainda não existe).
    Public Sub Edita(ByVal pParam As o77Parametro)
        sChecaConexao("Edita")
        With pParam
            If fBDValor(mCnx, "SELECT COUNT(*) FROM CPA_PARAMETRO WHERE CodEmpresa = ? AND Codigo = ?", .CodEmpresa, .Codigo) > 0 Then
                sBDExecuta(mCnx, "UPDATE CPA_PARAMETRO SET Descricao = ?, Valor = ? WHERE CodEmpresa = ? AND Codigo = ?", .Descricao, .Valor, .CodEmpresa, .Codigo)
            Else
                sBDExecuta(mCnx, "INSERT INTO CPA_PARAMETRO (CodEmpresa, Codigo, Descricao, Valor) VALUES (?, ?, ?, ?)", .CodEmpresa, .Codigo, .Descricao, .Valor)
            End If
        End With
    End Sub

End Class
