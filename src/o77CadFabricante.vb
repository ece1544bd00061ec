Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela CPA_FABRICANTE (fabricantes
'== de REP, citados por CPA_DISPOSITIVO.CodFabricante).
'=========================================================
Friend Class o77CadFabricante

    ''' <summary>
    ''' Prefixed to the method name to form the Source of every Err.Raise. ctErr goes in as the
    ''' HelpFile argument.
    ''' </summary>
    Private Const ctObj As String = "o77CadFabricante:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' -1 until BDClasse is set; sChecaConexao raises 1020 while it stays so.
    ''' </summary>
    Private mTipoBanco As Short = -1
    Private mFabricantes As Collection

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

    Public ReadOnly Property Fabricantes() As Collection
        Get
            Return mFabricantes
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Fabricante
        Get
            Return CType(mFabricantes.Item(pIndice), o77Fabricante)
        End Get
    End Property

    ''' <summary>
    ''' Called first by every public method. It raises 1002 when there is no connection and 1020
    ''' when BDClasse was never set, passing the method name so the error shows where it came from.
    ''' </summary>
    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' Código 0 carrega todos; senão só aquele (Fabricantes fica Nothing se ele não existe).
    Public Sub Carrega(ByVal pCodigo As Short)
        Dim oRs As ADODB.Recordset
        Dim oFab As o77Fabricante
        sChecaConexao("Carrega")
        mFabricantes = New Collection
        ' pCodigo is bound to both markers. With 0 the first test is true for every row, so all
        ' manufacturers load. With 5, only the row with Codigo 5 loads.
        oRs = fBDAbre(mCnx, "SELECT * FROM CPA_FABRICANTE WHERE (? = 0 OR Codigo = ?) ORDER BY Codigo", pCodigo, pCodigo)
        Do While Not oRs.EOF
            oFab = New o77Fabricante
            With oFab
                .Codigo = CShort(oRs.Fields("Codigo").Value)
                .RazaoSocial = "" & oRs.Fields("RazaoSocial").Value
                .CNPJ = "" & oRs.Fields("CNPJ").Value
                .CodigoMTE = "" & oRs.Fields("CodigoMTE").Value
            End With
            mFabricantes.Add(oFab)
            oRs.MoveNext()
        Loop
        oRs.Close()
        ' With code 0 and an empty table, Fabricantes stays an empty Collection. Only a specific
        ' code that is not found yields Nothing.
        If pCodigo <> 0 And mFabricantes.Count = 0 Then mFabricantes = Nothing
    End Sub

    Public Function Proximo() As Short
        sChecaConexao("Proximo")
        ' A Null or empty MAX concatenates to "0" and gives 1. A MAX of 12 becomes "012", which
        ' reads as 12 and gives 13. The code is only read here and is not reserved until Inclui
        ' writes it.
        Return CShort(0 & fBDValor(mCnx, "SELECT MAX(Codigo) FROM CPA_FABRICANTE")) + 1
    End Function

    Public Sub Inclui(ByVal pFab As o77Fabricante)
        sChecaConexao("Inclui")
        With pFab
            ' Codigo is not generated here; the caller fills it, for instance from Proximo.
            sBDExecuta(mCnx, "INSERT INTO CPA_FABRICANTE (RazaoSocial, CNPJ, CodigoMTE, Codigo) VALUES (?, ?, ?, ?)", .RazaoSocial, .CNPJ, .CodigoMTE, .Codigo)
        End With
    End Sub

    Public Sub Edita(ByVal pFab As o77Fabricante)
        sChecaConexao("Edita")
        With pFab
            ' Codigo only locates the row and is never changed by Edita.
            sBDExecuta(mCnx, "UPDATE CPA_FABRICANTE SET RazaoSocial = ?, CNPJ = ?, CodigoMTE = ? WHERE Codigo = ?", .RazaoSocial, .CNPJ, .CodigoMTE, .Codigo)
        End With
    End Sub

    ' A tela só exclui o fabricante que nenhum dispositivo usa.
    Public Sub Exclui(ByVal pFab As o77Fabricante)
        sChecaConexao("Exclui")
        ' Deletes the single row by code. References from CPA_DISPOSITIVO are not checked in this
        ' method.
        sBDExecuta(mCnx, "DELETE FROM CPA_FABRICANTE WHERE Codigo = ?", pFab.Codigo)
    End Sub

End Class
