' Stands in for the record-set behaviour the missing o76* schedule classes share: the filter is
' set through the properties, MontaSet reads the rows, the current row is copied into the same
' properties (Retorno 0) and LeProximo moves on (Retorno 1 past the last). Salva writes the
' properties, updating the row of the same key or inserting one. The rows are read at once, so
' the object may write while it walks its set.
Option Strict Off
Option Explicit On

Imports ADODB

Friend MustInherit Class o76Conjunto
    Implements System.IDisposable

    Private mCnx As Connection = Nothing
    Private mTipoBanco As Short = -1
    Private mLinhas As New List(Of Object())
    Private mPos As Integer

    Public Property TotalSet As Boolean
    Public Property OrdemSet As Short
    Public Property Retorno As Short = 1

    Public Property BDConexao() As Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As Connection)
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Protected MustOverride ReadOnly Property Tabela() As String
    ' "Coluna" or "Coluna:Propriedade", keys first. "@" marks a date column (its property holds
    ' dd/mm/yyyy); "!" a column read from Juncao and never written.
    Protected MustOverride ReadOnly Property Colunas() As String()
    Protected MustOverride ReadOnly Property NroChaves() As Short
    Protected Overridable ReadOnly Property Juncao() As String
        Get
            Return ""
        End Get
    End Property

    ' Reads the rows of Tabela that pass pFiltro ("Col = ? AND ...") in pOrdem.
    Protected Sub sMonta(ByVal pFiltro As String, ByVal pOrdem As String, ByVal ParamArray pValores() As Object)
        Dim TRs As Recordset
        Dim sSel As String = ""
        Dim vLinha() As Object
        Dim i As Integer

        sChecaConexao("MontaSet")
        For Each c As String In Colunas
            sSel &= If(sSel = "", "", ", ") & If(fSoLeitura(c), fColuna(c), Tabela & "." & fColuna(c)) & " AS " & fPropriedade(c)
        Next
        mLinhas.Clear()
        TRs = o77CadHorario.fAbre(mCnx, "SELECT " & sSel & " FROM " & Tabela & Juncao & " WHERE " & pFiltro & " ORDER BY " & pOrdem, pValores)
        Do While Not TRs.EOF
            ReDim vLinha(Colunas.Length - 1)
            For i = 0 To Colunas.Length - 1
                vLinha(i) = TRs.Fields(fPropriedade(Colunas(i))).Value
            Next
            mLinhas.Add(vLinha)
            TRs.MoveNext()
        Loop
        TRs.Close()
        mPos = 0
        sPosiciona()
    End Sub

    Public Sub LeProximo()
        mPos += 1
        sPosiciona()
    End Sub

    Private Sub sPosiciona()
        Dim v As Object
        Dim vAtual As Object
        Dim i As Integer
        If mPos >= mLinhas.Count Then
            Retorno = 1
            Exit Sub
        End If
        For i = 0 To Colunas.Length - 1
            v = mLinhas(mPos)(i)
            If IsDBNull(v) Or v Is Nothing Then
                vAtual = CallByName(Me, fPropriedade(Colunas(i)), CallType.Get)
                v = If(vAtual Is Nothing OrElse TypeOf vAtual Is String, CObj(""), CObj(0))
            ElseIf TypeOf v Is Date Then
                v = o77CadHorario.fTxtData(v)
            End If
            CallByName(Me, fPropriedade(Colunas(i)), CallType.Let, v)
        Next
        Retorno = 0
    End Sub

    ' True when the row of the current key exists.
    Protected Function fExisteChave() As Boolean
        Dim TRs As Recordset
        sChecaConexao("BuscaChave")
        TRs = o77CadHorario.fAbre(mCnx, "SELECT COUNT(*) AS Tot FROM " & Tabela & " WHERE " & fFiltroChave(), fValores(0, NroChaves - 1))
        fExisteChave = o77CadHorario.fNum(TRs.Fields("Tot").Value) > 0
        TRs.Close()
    End Function

    ' Writes the properties: an update of the row of the same key, or an insert.
    Protected Sub sGrava()
        Dim sCampos As String = ""
        Dim sMarcas As String = ""
        Dim vValores As New List(Of Object)
        Dim i As Integer

        If fExisteChave() Then
            For i = NroChaves To Colunas.Length - 1
                If Not fSoLeitura(Colunas(i)) Then
                    sCampos &= If(sCampos = "", "", ", ") & fColuna(Colunas(i)) & " = ?"
                    vValores.Add(fValor(Colunas(i)))
                End If
            Next
            vValores.AddRange(fValores(0, NroChaves - 1))
            If sCampos <> "" Then o77CadHorario.sExecuta(mCnx, "UPDATE " & Tabela & " SET " & sCampos & " WHERE " & fFiltroChave(), vValores.ToArray)
        Else
            For i = 0 To Colunas.Length - 1
                If Not fSoLeitura(Colunas(i)) Then
                    sCampos &= If(sCampos = "", "", ", ") & fColuna(Colunas(i))
                    sMarcas &= If(sMarcas = "", "?", ", ?")
                    vValores.Add(fValor(Colunas(i)))
                End If
            Next
            o77CadHorario.sExecuta(mCnx, "INSERT INTO " & Tabela & " (" & sCampos & ") VALUES (" & sMarcas & ")", vValores.ToArray)
        End If
        Retorno = 0
    End Sub

    Protected Sub sApaga(ByVal pFiltro As String, ByVal ParamArray pValores() As Object)
        sChecaConexao("Exclui")
        o77CadHorario.sExecuta(mCnx, "DELETE FROM " & Tabela & " WHERE " & pFiltro, pValores)
        Retorno = 0
    End Sub

    ' "Chave1 = ? AND Chave2 = ? ..." with the first n keys.
    Protected Function fFiltroChave(Optional ByVal pNro As Short = -1) As String
        Dim s As String = ""
        If pNro < 0 Then pNro = NroChaves
        For i As Integer = 0 To pNro - 1
            s &= If(s = "", "", " AND ") & Tabela & "." & fColuna(Colunas(i)) & " = ?"
        Next
        Return s
    End Function

    ' The values of the columns pDe to pAte, dates as dates.
    Protected Function fValores(ByVal pDe As Integer, ByVal pAte As Integer) As Object()
        Dim v As New List(Of Object)
        For i As Integer = pDe To pAte
            v.Add(fValor(Colunas(i)))
        Next
        Return v.ToArray
    End Function

    Private Function fValor(ByVal pColuna As String) As Object
        Dim v As Object = CallByName(Me, fPropriedade(pColuna), CallType.Get)
        If pColuna.StartsWith("@") Then Return o77CadHorario.fData(v)
        Return v
    End Function

    Private Shared Function fSoLeitura(ByVal pColuna As String) As Boolean
        Return pColuna.StartsWith("!")
    End Function

    Private Shared Function fColuna(ByVal pColuna As String) As String
        Return Split(pColuna.TrimStart("@"c, "!"c), ":")(0)
    End Function

    Private Shared Function fPropriedade(ByVal pColuna As String) As String
        Dim v() As String = Split(pColuna.TrimStart("@"c, "!"c), ":")
        Return v(UBound(v)).Substring(v(UBound(v)).LastIndexOf("."c) + 1)
    End Function

    Protected Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, Me.GetType.Name & ":" & pMetodo, Nothing, "HUMANUS")
        If mTipoBanco = -1 Then Err.Raise(1020, Me.GetType.Name & ":" & pMetodo, Nothing, "HUMANUS")
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        mCnx = Nothing
        mLinhas.Clear()
    End Sub
End Class
