Option Strict Off
Option Explicit On

Imports ADODB

''' <summary>
''' Stands in for the missing set of o77HistoricoHorario (RGL_HISTORICO_HORARIO). A person has
''' one entry a day; the entry in force on a day is the latest one dated on or before it.
''' </summary>
Friend Class o77CadHistoricoHorario
    Implements System.IDisposable

    Const ctObj As String = "o77CadHistoricoHorario:"
    Const ctErr As String = "HUMANUS"
    Private mCnx As Connection = Nothing
    Private mTipoBanco As Short = -1
    Private mHistHorarios As New Collection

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

    Public ReadOnly Property HistHorarios() As Collection
        Get
            HistHorarios = mHistHorarios
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77HistoricoHorario
        Get
            Item = CType(mHistHorarios.Item(pIndice), o77HistoricoHorario)
        End Get
    End Property

    ''' <summary>The person's entries, narrowed to a date and a code when they are given.</summary>
    Public Sub Carrega(ByVal pCodPessoa As Integer, ByVal pDataAlteracao As String, ByVal pCodHorario As String)
        Dim sSQL As String = "SELECT * FROM RGL_HISTORICO_HORARIO WHERE CodPessoa = ?"
        Dim vPar As New List(Of Object) From {pCodPessoa}
        Dim vData As Object = o77CadHorario.fData(pDataAlteracao)

        sChecaConexao("Carrega")
        If Not IsDBNull(vData) Then
            sSQL &= " AND DataAlteracao = ?"
            vPar.Add(vData)
        End If
        If Trim(pCodHorario) <> "" Then
            sSQL &= " AND CodHorario = ?"
            vPar.Add(pCodHorario)
        End If
        mHistHorarios = fLista(sSQL & " ORDER BY DataAlteracao", vPar.ToArray)
    End Sub

    ''' <summary>
    ''' Every entry of the person dated up to pDataFim, oldest first. Applied in this order, each
    ''' entry holds from its date until the next one; the last one before the period holds at
    ''' its start.
    ''' </summary>
    Public Function BuscaIntervalo(ByVal pCodPessoa As Integer, ByVal pDataFim As Object) As Collection
        sChecaConexao("BuscaIntervalo")
        Return fLista("SELECT * FROM RGL_HISTORICO_HORARIO WHERE CodPessoa = ? AND DataAlteracao <= ? ORDER BY DataAlteracao",
                      New Object() {pCodPessoa, o77CadHorario.fData(pDataFim)})
    End Function

    ''' <summary>True when the person has an entry dated after pData.</summary>
    Public Function PesquisaFutura(ByVal pCodPessoa As Integer, ByVal pData As String) As Boolean
        Dim TRs As Recordset
        sChecaConexao("PesquisaFutura")
        TRs = o77CadHorario.fAbre(mCnx, "SELECT COUNT(*) AS Tot FROM RGL_HISTORICO_HORARIO WHERE CodPessoa = ? AND DataAlteracao > ?",
                                  pCodPessoa, o77CadHorario.fData(pData))
        PesquisaFutura = o77CadHorario.fNum(TRs.Fields("Tot").Value) > 0
        TRs.Close()
    End Function

    ''' <summary>Writes the entry, replacing the person's entry of the same day.</summary>
    Public Sub Inclui(ByVal pObjeto As o77HistoricoHorario)
        sChecaConexao("Inclui")
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "DELETE FROM RGL_HISTORICO_HORARIO WHERE CodPessoa = ? AND DataAlteracao = ?",
                                   .CodPessoa, o77CadHorario.fData(.DataAlteracao))
            o77CadHorario.sExecuta(mCnx, "INSERT INTO RGL_HISTORICO_HORARIO (CodPessoa, DataAlteracao, CodHorario, Observacao, TipoHorario) VALUES (?, ?, ?, ?, ?)",
                                   .CodPessoa, o77CadHorario.fData(.DataAlteracao), .CodHorario, .Observacao, .TipoHorario)
        End With
    End Sub

    Public Sub Edita(ByVal pObjeto As o77HistoricoHorario)
        sChecaConexao("Edita")
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "UPDATE RGL_HISTORICO_HORARIO SET CodHorario = ?, Observacao = ?, TipoHorario = ? WHERE CodPessoa = ? AND DataAlteracao = ?",
                                   .CodHorario, .Observacao, .TipoHorario, .CodPessoa, o77CadHorario.fData(.DataAlteracao))
        End With
    End Sub

    Public Sub Exclui(ByVal pObjeto As o77HistoricoHorario)
        sChecaConexao("Exclui")
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "DELETE FROM RGL_HISTORICO_HORARIO WHERE CodPessoa = ? AND DataAlteracao = ? AND CodHorario = ?",
                                   .CodPessoa, o77CadHorario.fData(.DataAlteracao), .CodHorario)
        End With
    End Sub

    Private Function fLista(ByVal pSQL As String, ByVal pValores() As Object) As Collection
        Dim TRs As Recordset
        Dim TObj As o77HistoricoHorario
        fLista = New Collection
        TRs = o77CadHorario.fAbre(mCnx, pSQL, pValores)
        Do While Not TRs.EOF
            TObj = New o77HistoricoHorario
            With TObj
                .CodPessoa = CInt(o77CadHorario.fNum(TRs.Fields("CodPessoa").Value))
                .DataAlteracao = o77CadHorario.fTxtData(TRs.Fields("DataAlteracao").Value)
                .CodHorario = "" & TRs.Fields("CodHorario").Value
                .Observacao = "" & TRs.Fields("Observacao").Value
                .TipoHorario = CShort(o77CadHorario.fNum(TRs.Fields("TipoHorario").Value))
            End With
            fLista.Add(TObj)
            TRs.MoveNext()
        Loop
        TRs.Close()
    End Function

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        mCnx = Nothing
    End Sub
End Class
