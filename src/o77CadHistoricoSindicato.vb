Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela RGL_HISTORICO_SINDICATO (um
'== sindicato por pessoa e data de alteração).
'=========================================================
Friend Class o77CadHistoricoSindicato

    ''' <summary>
    ''' Prefixed to the method name as the Source of each raised error. ctErr is the HelpFile
    ''' argument.
    ''' </summary>
    Private Const ctObj As String = "o77CadHistoricoSindicato:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    ''' <summary>
    ''' Nothing until the first Carrega. After that it is a Collection, possibly empty, and never
    ''' reset to Nothing.
    ''' </summary>
    Private mHistoricos As Collection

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

    Public ReadOnly Property HistSindicatos() As Collection
        Get
            Return mHistoricos
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77HistoricoSindicato
        Get
            Return CType(mHistoricos.Item(pIndice), o77HistoricoSindicato)
        End Get
    End Property

    ''' <summary>
    ''' Run first by every public method: error 1002 without a connection, error 1020 while BDClasse
    ''' is unset.
    ''' </summary>
    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ''' <summary>
    ''' pSQL is only the WHERE condition. The method adds the SELECT and the ORDER BY itself, and
    ''' pValores fill the "?" marks in order.
    ''' </summary>
    Private Function fMontaColecao(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Collection
        Dim oRs As ADODB.Recordset
        Dim oHist As o77HistoricoSindicato
        fMontaColecao = New Collection
        oRs = fBDAbre(mCnx, "SELECT * FROM RGL_HISTORICO_SINDICATO WHERE " & pSQL & " ORDER BY DataAlteracao", pValores)
        Do While Not oRs.EOF
            oHist = New o77HistoricoSindicato
            With oHist
                ' CodPessoa is converted with CInt directly, without the Null guard used for the
                ' text columns.
                .CodPessoa = CInt(oRs.Fields("CodPessoa").Value)
                .DataAlteracao = fBDTextoData(oRs.Fields("DataAlteracao").Value)
                .CodSindicato = "" & oRs.Fields("CodSindicato").Value
                .Observacao = "" & oRs.Fields("Observacao").Value
            End With
            fMontaColecao.Add(oHist)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Function

    ' Com data e sindicato, carrega só aquela entrada; com textos vazios, todo o histórico da
    ' pessoa.
    Public Sub Carrega(ByVal pCodPessoa As Integer, ByVal pDataAlteracao As String, ByVal pCodSindicato As String)
        sChecaConexao("Carrega")
        ' Or means a single blank argument is enough. A date given with an empty sindicato code
        ' still loads the person's whole history.
        If Trim(pDataAlteracao) = "" Or Trim(pCodSindicato) = "" Then
            mHistoricos = fMontaColecao("CodPessoa = ?", pCodPessoa)
        Else
            mHistoricos = fMontaColecao("CodPessoa = ? AND DataAlteracao = ? AND CodSindicato = ?", pCodPessoa, fBDData(pDataAlteracao), pCodSindicato)
        End If
    End Sub

    ' Entradas que já valem até a data de término, da mais antiga à mais nova.
    Public Function BuscaIntervalo(ByVal pCodPessoa As Integer, ByVal pDataTermino As Object) As Collection
        sChecaConexao("BuscaIntervalo")
        ' The oldest-first order comes from the ORDER BY that fMontaColecao appends.
        Return fMontaColecao("CodPessoa = ? AND DataAlteracao <= ?", pCodPessoa, fBDData(pDataTermino))
    End Function

    Public Sub Inclui(ByVal pHist As o77HistoricoSindicato)
        sChecaConexao("Inclui")
        With pHist
            ' No row of the same person and day is removed first, unlike
            ' o77CadHistoricoHorario.Inclui.
            sBDExecuta(mCnx, "INSERT INTO RGL_HISTORICO_SINDICATO (CodSindicato, Observacao, CodPessoa, DataAlteracao) VALUES (?, ?, ?, ?)", .CodSindicato, .Observacao, .CodPessoa, fBDData(.DataAlteracao))
        End With
    End Sub

    Public Sub Edita(ByVal pHist As o77HistoricoSindicato)
        sChecaConexao("Edita")
        With pHist
            ' The row is located by person and date alone, so CodSindicato itself can be changed
            ' here.
            sBDExecuta(mCnx, "UPDATE RGL_HISTORICO_SINDICATO SET CodSindicato = ?, Observacao = ? WHERE CodPessoa = ? AND DataAlteracao = ?", .CodSindicato, .Observacao, .CodPessoa, fBDData(.DataAlteracao))
        End With
    End Sub

    Public Sub Exclui(ByVal pHist As o77HistoricoSindicato)
        sChecaConexao("Exclui")
        With pHist
            ' All three values must match the stored row for it to be deleted.
            sBDExecuta(mCnx, "DELETE FROM RGL_HISTORICO_SINDICATO WHERE CodPessoa = ? AND DataAlteracao = ? AND CodSindicato = ?", .CodPessoa, fBDData(.DataAlteracao), .CodSindicato)
        End With
    End Sub

End Class
