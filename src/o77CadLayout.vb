Option Strict Off
Option Explicit On

''' <summary>
''' Data access for the clock layouts (CPA_LAYOUT) and their fields (CPA_LAYOUT_DETALHE). Carrega and
''' DetalhesBusca give every row for code 0; for one code they give Nothing when it doesn't exist.
''' </summary>
Friend Class o77CadLayout
    Private Const ctObj As String = "o77CadLayout:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short
    Private mLayOuts As Collection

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

    Public ReadOnly Property LayOuts() As Collection
        Get
            LayOuts = mLayOuts
        End Get
    End Property

    ''' <summary>
    ''' Index goes straight to the Collection, where a number is a 1-based position. Carrega adds
    ''' its items without keys.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Object) As o77Layout
        Get
            Item = mLayOuts(Index)
        End Get
    End Property

    ' The statement with its values as positional parameters.
    Private Function Executa(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
        Dim oCmd As New ADODB.Command
        Dim vValor As Object

        ' Every public method reaches the database through Executa, so this is the one place where
        ' a missing connection raises error 1002.
        If mCnx Is Nothing Then
            Err.Raise(1002, ctObj & "Executa", , ctErr)
        End If
        oCmd.ActiveConnection = mCnx
        oCmd.CommandText = pSQL
        ' Parameters are appended in the order given, matching the ? placeholders from left to
        ' right. A String becomes an input varchar of up to 255 characters. Any other value, Short
        ' included, is sent as adInteger.
        For Each vValor In pValores
            If TypeOf vValor Is String Then
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, vValor))
            Else
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , vValor))
            End If
        Next
        Executa = oCmd.Execute()
    End Function

    Public Sub Carrega(ByVal pCodLayout As Short)
        Dim oRs As ADODB.Recordset
        Dim oLayout As o77Layout

        ' With code 0 the collection is created before reading, so an empty CPA_LAYOUT gives an
        ' empty collection rather than Nothing.
        If pCodLayout = 0 Then
            oRs = Executa("SELECT CodLayout, NomeEquipamento FROM CPA_LAYOUT ORDER BY CodLayout")
            mLayOuts = New Collection
        Else
            oRs = Executa("SELECT CodLayout, NomeEquipamento FROM CPA_LAYOUT WHERE CodLayout = ?", pCodLayout)
            mLayOuts = Nothing
            If Not oRs.EOF Then mLayOuts = New Collection
        End If
        Do While Not oRs.EOF
            oLayout = New o77Layout
            oLayout.CodLayout = oRs.Fields("CodLayout").Value
            oLayout.NomeEquipamento = "" & oRs.Fields("NomeEquipamento").Value
            mLayOuts.Add(oLayout)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

    Public Function Proximo() As Short
        ' MAX over an empty table is Null; "" & Null is an empty string and Val of it is 0, so the
        ' first code is 1. With codes up to 7 the result is 8. Val returns a Double, which is
        ' narrowed to Short under Option Strict Off.
        Proximo = Val("" & Executa("SELECT MAX(CodLayout) AS M FROM CPA_LAYOUT").Fields("M").Value) + 1
    End Function

    Public Sub Inclui(ByVal pLayout As o77Layout)
        Executa("INSERT INTO CPA_LAYOUT (CodLayout, NomeEquipamento) VALUES (?, ?)", pLayout.CodLayout, pLayout.NomeEquipamento)
    End Sub

    Public Sub Edita(ByVal pLayout As o77Layout)
        Executa("UPDATE CPA_LAYOUT SET NomeEquipamento = ? WHERE CodLayout = ?", pLayout.NomeEquipamento, pLayout.CodLayout)
    End Sub

    ' The length of a line of this layout: the last position any field reaches.
    Public Function CalculaTamRegistro(ByVal pCodLayout As Short) As Integer
        ' Each field covers PosicaoInicial through PosicaoInicial + NroPosicoes - 1, so a field
        ' starting at 10 with 5 positions ends at 14. The largest such end over all fields is the
        ' record length, and a layout without fields gives 0 through the Null-to-Val path.
        CalculaTamRegistro = Val("" & Executa("SELECT MAX(PosicaoInicial + NroPosicoes - 1) AS T FROM CPA_LAYOUT_DETALHE WHERE CodLayout = ?", pCodLayout).Fields("T").Value)
    End Function

    Public Function DetalheProximo(ByVal pCodLayout As Short) As Short
        ' This uses the same Null handling as Proximo, per layout: a layout with no fields gets
        ' field number 1.
        DetalheProximo = Val("" & Executa("SELECT MAX(NroCampo) AS M FROM CPA_LAYOUT_DETALHE WHERE CodLayout = ?", pCodLayout).Fields("M").Value) + 1
    End Function

    Public Function DetalhesBusca(ByVal pCodLayout As Short, ByVal pNroCampo As Short) As Collection
        Dim oRs As ADODB.Recordset
        Dim oDetalhe As o77LayoutDetalhe
        Dim colDetalhes As Collection = Nothing

        ' Field number 0 returns the fields sorted by NroCampo in a collection that exists even
        ' when the layout has none. Callers only need to test for Nothing when asking for one
        ' field.
        If pNroCampo = 0 Then
            oRs = Executa("SELECT * FROM CPA_LAYOUT_DETALHE WHERE CodLayout = ? ORDER BY NroCampo", pCodLayout)
            colDetalhes = New Collection
        Else
            oRs = Executa("SELECT * FROM CPA_LAYOUT_DETALHE WHERE CodLayout = ? AND NroCampo = ?", pCodLayout, pNroCampo)
            If Not oRs.EOF Then colDetalhes = New Collection
        End If
        Do While Not oRs.EOF
            oDetalhe = New o77LayoutDetalhe
            With oDetalhe
                .CodLayout = oRs.Fields("CodLayout").Value
                .NroCampo = oRs.Fields("NroCampo").Value
                .Descricao = "" & oRs.Fields("Descricao").Value
                ' Val turns a Null column into 0, so a field saved without position, size or
                ' meaning loads as zeros instead of failing.
                .PosicaoInicial = Val("" & oRs.Fields("PosicaoInicial").Value)
                .NroPosicoes = Val("" & oRs.Fields("NroPosicoes").Value)
                .Significado = Val("" & oRs.Fields("Significado").Value)
            End With
            colDetalhes.Add(oDetalhe)
            oRs.MoveNext()
        Loop
        oRs.Close()
        DetalhesBusca = colDetalhes
    End Function

    Public Sub DetalheGrava(ByVal pDetalhe As o77LayoutDetalhe)
        With pDetalhe
            ' Existence is checked by key first, so DetalheGrava both creates and updates. The
            ' UPDATE lists its SET values first and the key last, matching Executa's positional
            ' parameters.
            If Executa("SELECT NroCampo FROM CPA_LAYOUT_DETALHE WHERE CodLayout = ? AND NroCampo = ?", .CodLayout, .NroCampo).EOF Then
                Executa("INSERT INTO CPA_LAYOUT_DETALHE (CodLayout, NroCampo, Descricao, PosicaoInicial, NroPosicoes, Significado) VALUES (?, ?, ?, ?, ?, ?)", .CodLayout, .NroCampo, .Descricao, .PosicaoInicial, .NroPosicoes, .Significado)
            Else
                Executa("UPDATE CPA_LAYOUT_DETALHE SET Descricao = ?, PosicaoInicial = ?, NroPosicoes = ?, Significado = ? WHERE CodLayout = ? AND NroCampo = ?", .Descricao, .PosicaoInicial, .NroPosicoes, .Significado, .CodLayout, .NroCampo)
            End If
        End With
    End Sub

    Public Sub DetalheExclui(ByVal pDetalhe As o77LayoutDetalhe)
        Executa("DELETE FROM CPA_LAYOUT_DETALHE WHERE CodLayout = ? AND NroCampo = ?", pDetalhe.CodLayout, pDetalhe.NroCampo)
    End Sub

End Class
