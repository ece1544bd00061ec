Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela CPA_CRACHA (cadastro de
'== crachás). Os códigos são números guardados como texto,
'== com até 20 dígitos; os intervalos comparam o número.
'=========================================================
Friend Class o77CadCracha

    ''' <summary>
    ''' ctObj prefixes the method name in raised errors, and ctErr is passed as their help-file
    ''' argument.
    ''' </summary>
    Private Const ctObj As String = "o77CadCracha:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    ''' <summary>
    ''' Replaced on every load. After Carrega of a code that does not exist it is Nothing, so
    ''' callers of Crachas and Item must check it first.
    ''' </summary>
    Private mCrachas As Collection

    ''' <summary>
    ''' EmUso is computed: it is 1 when the stored flag is 1 or when any CPA_PESSOA row carries the
    ''' code in Cracha. A loaded badge can therefore show 1 while the column holds 0, and Edita
    ''' would then write that 1 back.
    ''' </summary>
    Private Const ctSelect As String = "SELECT C.Codigo, C.Digito, C.Habilitado, C.Via," & _
        " CASE WHEN C.EmUso = 1 OR EXISTS (SELECT 1 FROM CPA_PESSOA P WHERE P.Cracha = C.Codigo) THEN 1 ELSE 0 END AS EmUso" & _
        " FROM CPA_CRACHA C"
    ''' <summary>
    ''' Sorting by length and then by text puts digit-only codes without leading zeros in numeric
    ''' order: "9", "10", "100".
    ''' </summary>
    Private Const ctOrdem As String = " ORDER BY LENGTH(C.Codigo), C.Codigo"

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

    Public ReadOnly Property Crachas() As Collection
        Get
            Return mCrachas
        End Get
    End Property

    ''' <summary>
    ''' Collection indexes start at 1.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Cracha
        Get
            Return CType(mCrachas.Item(pIndice), o77Cracha)
        End Get
    End Property

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ''' <summary>
    ''' Builds a new collection on each call. Prefixing numeric fields with 0 turns a null into "0"
    ''' and so into 0, while 5 becomes "05", which is still 5.
    ''' </summary>
    Private Sub sMontaColecao(ByVal pSQL As String, ByVal ParamArray pValores() As Object)
        Dim oRs As ADODB.Recordset
        Dim oCracha As o77Cracha
        mCrachas = New Collection
        oRs = fBDAbre(mCnx, pSQL, pValores)
        Do While Not oRs.EOF
            oCracha = New o77Cracha
            With oCracha
                .Codigo = "" & oRs.Fields("Codigo").Value
                .Digito = CShort(0 & oRs.Fields("Digito").Value)
                .Habilitado = CShort(0 & oRs.Fields("Habilitado").Value)
                .Via = CShort(0 & oRs.Fields("Via").Value)
                .EmUso = CShort(0 & oRs.Fields("EmUso").Value)
            End With
            mCrachas.Add(oCracha)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

    ' Código vazio carrega o cadastro todo; senão, só aquele crachá (Crachas fica Nothing se ele
    ' não existe).
    Public Sub Carrega(ByVal pCodigo As String)
        sChecaConexao("Carrega")
        ' A code of only spaces also loads the whole table.
        If Trim(pCodigo) = "" Then
            sMontaColecao(ctSelect & ctOrdem)
        Else
            sMontaColecao(ctSelect & " WHERE C.Codigo = ?" & ctOrdem, Trim(pCodigo))
            ' Only a single-code lookup turns an empty result into Nothing; a full load of an
            ' empty table leaves an empty collection.
            If mCrachas.Count = 0 Then mCrachas = Nothing
        End If
    End Sub

    Public Sub CarregaIntervalo(ByVal pInicial As Integer, ByVal pFinal As Integer)
        sChecaConexao("CarregaIntervalo")
        ' The cast compares codes as numbers, so "0015" falls in the range 10 to 20. The Integer
        ' parameters limit the bounds to the Integer range.
        sMontaColecao(ctSelect & " WHERE CAST(C.Codigo AS DECIMAL(20,0)) BETWEEN ? AND ?" & ctOrdem, pInicial, pFinal)
    End Sub

    Public Function BuscaChave(ByVal pCodigo As String) As Boolean
        sChecaConexao("BuscaChave")
        ' True unless fBDValor yields Nothing. The code is trimmed, as in Carrega and in the write
        ' methods.
        Return fBDValor(mCnx, "SELECT Codigo FROM CPA_CRACHA WHERE Codigo = ?", Trim(pCodigo)) IsNot Nothing
    End Function

    ' Verdadeiro quando um crachá do intervalo está em uso. O intervalo 0 a 0 é o cadastro todo.
    Public Function CrachaEmUso(ByVal pInicial As String, ByVal pFinal As String) As Boolean
        Const ctEmUso As String = "SELECT C.Codigo FROM CPA_CRACHA C WHERE (C.EmUso = 1 OR EXISTS (SELECT 1 FROM CPA_PESSOA P WHERE P.Cracha = C.Codigo))"
        sChecaConexao("CrachaEmUso")
        ' Val gives 0 for "", "0" or non-numeric text, so any of these for both bounds means the
        ' whole table.
        If Val(pInicial) = 0 And Val(pFinal) = 0 Then
            ' LIMIT 1 stops at the first badge in use.
            Return fBDValor(mCnx, ctEmUso & " LIMIT 1") IsNot Nothing
        End If
        ' The bounds are passed as Double, so codes beyond the Integer range can still be
        ' compared, unlike in CarregaIntervalo and LimpaCadastro.
        Return fBDValor(mCnx, ctEmUso & " AND CAST(C.Codigo AS DECIMAL(20,0)) BETWEEN ? AND ? LIMIT 1", CDbl(Val(pInicial)), CDbl(Val(pFinal))) IsNot Nothing
    End Function

    ' Matrículas globais: nenhum número de matrícula da empresa pertence a mais de uma pessoa,
    ' então o número pode servir de crachá.
    Public ReadOnly Property MatriculaGlobal() As Boolean
        Get
            sChecaConexao("MatriculaGlobal")
            ' Groups the company's matrícula numbers and returns a row only when one number has
            ' two or more distinct people. Any such number makes the property False; a company
            ' with no matrículas gives True.
            Return fBDValor(mCnx, "SELECT mteNroMatrExterno FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? GROUP BY mteNroMatrExterno HAVING COUNT(DISTINCT mteCodPessoa) > 1 LIMIT 1", _
                          CR77LibLogin.HSIS.CodEmpresa) Is Nothing
        End Get
    End Property

    Public Sub Inclui(ByVal pCracha As o77Cracha)
        sChecaConexao("Inclui")
        With pCracha
            ' Codes are trimmed on insert, update and delete, so lookups with or without
            ' surrounding spaces find the same row.
            sBDExecuta(mCnx, "INSERT INTO CPA_CRACHA (Codigo, Digito, Habilitado, Via, EmUso) VALUES (?, ?, ?, ?, ?)", Trim(.Codigo), .Digito, .Habilitado, .Via, .EmUso)
        End With
    End Sub

    ' Edita e Exclui servem à tela de crachás (f77CadCracha).
    Public Sub Edita(ByVal pCracha As o77Cracha)
        sChecaConexao("Edita")
        With pCracha
            ' Codigo is the key and is not updated here; only the other four columns change.
            sBDExecuta(mCnx, "UPDATE CPA_CRACHA SET Digito = ?, Habilitado = ?, Via = ?, EmUso = ? WHERE Codigo = ?", .Digito, .Habilitado, .Via, .EmUso, Trim(.Codigo))
        End With
    End Sub

    Public Sub Exclui(ByVal pCracha As o77Cracha)
        sChecaConexao("Exclui")
        sBDExecuta(mCnx, "DELETE FROM CPA_CRACHA WHERE Codigo = ?", Trim(pCracha.Codigo))
    End Sub

    ' Apaga os crachás do intervalo (0 a 0: o cadastro todo).
    Public Sub LimpaCadastro(ByVal pInicial As Integer, ByVal pFinal As Integer)
        sChecaConexao("LimpaCadastro")
        ' Only both bounds at 0 clears the table. A range such as 0 to 50 deletes codes 0 through
        ' 50 by numeric value.
        If pInicial = 0 And pFinal = 0 Then
            sBDExecuta(mCnx, "DELETE FROM CPA_CRACHA")
        Else
            sBDExecuta(mCnx, "DELETE FROM CPA_CRACHA WHERE CAST(Codigo AS DECIMAL(20,0)) BETWEEN ? AND ?", pInicial, pFinal)
        End If
    End Sub

End Class
