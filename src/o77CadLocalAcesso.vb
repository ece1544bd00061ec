Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela CPA_LOCAL (locais de acesso
'== de cada empresa, citados por CPA_DISPOSITIVO.CodLocal).
'=========================================================
Friend Class o77CadLocalAcesso

    Private Const ctObj As String = "o77CadLocalAcesso:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    Private mLocais As Collection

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

    Public ReadOnly Property LocaisAcesso() As Collection
        Get
            Return mLocais
        End Get
    End Property

    ''' <summary>
    ''' The index is a position in the collection, counted from 1, in the Codigo order of the last
    ''' Carrega. The getter throws when Carrega left the collection Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77LocalAcesso
        Get
            Return CType(mLocais.Item(pIndice), o77LocalAcesso)
        End Get
    End Property

    ''' <summary>
    ''' Carrega, Proximo, Inclui, Edita and Exclui all start here. It raises error 1002 when
    ''' BDConexao was not set and 1020 while BDClasse still holds its initial -1.
    ''' </summary>
    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' Código 0 carrega todos os locais da empresa; senão só aquele (LocaisAcesso fica Nothing se
    ' ele não existe).
    Public Sub Carrega(ByVal pCodEmpresa As String, ByVal pCodigo As Short)
        Dim oRs As ADODB.Recordset
        Dim oLocal As o77LocalAcesso
        sChecaConexao("Carrega")
        mLocais = New Collection
        ' pCodigo fills both remaining placeholders. When it is 0, the test ? = 0 holds for every
        ' row and the code filter is bypassed; otherwise only Codigo = pCodigo passes.
        oRs = fBDAbre(mCnx, "SELECT * FROM CPA_LOCAL WHERE CodEmpresa = ? AND (? = 0 OR Codigo = ?) ORDER BY Codigo", pCodEmpresa, pCodigo, pCodigo)
        Do While Not oRs.EOF
            oLocal = New o77LocalAcesso
            With oLocal
                .CodEmpresa = "" & oRs.Fields("CodEmpresa").Value
                .Codigo = CShort(oRs.Fields("Codigo").Value)
                .Denominacao = "" & oRs.Fields("Denominacao").Value
                ' Prefixing "0" turns a Null column into "0", so CShort yields 0, while a stored 3
                ' becomes "03" and is still 3.
                .TipoUso = CShort(0 & oRs.Fields("TipoUso").Value)
                .TipoAcesso = CShort(0 & oRs.Fields("TipoAcesso").Value)
            End With
            mLocais.Add(oLocal)
            oRs.MoveNext()
        Loop
        oRs.Close()
        ' With code 0 the collection stays, even when empty, so only a single-code lookup reports
        ' absence through Nothing.
        If pCodigo <> 0 And mLocais.Count = 0 Then mLocais = Nothing
    End Sub

    Public Function Proximo(ByVal pCodEmpresa As String) As Short
        sChecaConexao("Proximo")
        ' The same "0" prefix covers a company with no locals: an empty or Null maximum reads as 0
        ' and the first code is 1. A maximum of 12 gives "012", then 12, then 13.
        Return CShort(0 & fBDValor(mCnx, "SELECT MAX(Codigo) FROM CPA_LOCAL WHERE CodEmpresa = ?", pCodEmpresa)) + 1
    End Function

    Public Sub Inclui(ByVal pLocal As o77LocalAcesso)
        sChecaConexao("Inclui")
        With pLocal
            ' Values follow the column list, with the two key columns last, so they match the
            ' placeholders one by one.
            sBDExecuta(mCnx, "INSERT INTO CPA_LOCAL (Denominacao, TipoUso, TipoAcesso, CodEmpresa, Codigo) VALUES (?, ?, ?, ?, ?)", .Denominacao, .TipoUso, .TipoAcesso, .CodEmpresa, .Codigo)
        End With
    End Sub

    Public Sub Edita(ByVal pLocal As o77LocalAcesso)
        sChecaConexao("Edita")
        With pLocal
            ' The key columns are only used to find the row, so Edita cannot change a local's
            ' company or code.
            sBDExecuta(mCnx, "UPDATE CPA_LOCAL SET Denominacao = ?, TipoUso = ?, TipoAcesso = ? WHERE CodEmpresa = ? AND Codigo = ?", .Denominacao, .TipoUso, .TipoAcesso, .CodEmpresa, .Codigo)
        End With
    End Sub

    ' Serve à exclusão da tela f77CadLocalAcesso.
    Public Sub Exclui(ByVal pLocal As o77LocalAcesso)
        sChecaConexao("Exclui")
        sBDExecuta(mCnx, "DELETE FROM CPA_LOCAL WHERE CodEmpresa = ? AND Codigo = ?", pLocal.CodEmpresa, pLocal.Codigo)
    End Sub

End Class
