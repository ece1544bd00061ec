Option Strict Off
Option Explicit On

Imports ADODB

''' <summary>
''' Stands in for the missing set of o77DiaPonte (CPA_DIA_PONTE): one row per person and bridge
''' day, whose compensation ranges of one person may not overlap.
''' </summary>
Friend Class o77CadDiaPonte
    Implements System.IDisposable

    Const ctObj As String = "o77CadDiaPonte:"
    Const ctErr As String = "HUMANUS"
    Private mCnx As Connection = Nothing
    Private mTipoBanco As Short = -1
    Private mDiasPonte As New Collection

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

    Public ReadOnly Property DiasPonte() As Collection
        Get
            DiasPonte = mDiasPonte
        End Get
    End Property

    ''' <summary>The people let off on a bridge day (one person when pCodPessoa is not 0).</summary>
    Public Sub Carrega(ByVal pDataPte As String, ByVal pCodPessoa As Integer)
        Dim sSQL As String = "SELECT D.*, M.mteNroMatrExterno, M.mteNomeExtenso FROM CPA_DIA_PONTE D LEFT JOIN MATRICULA_EXTERNA M ON M.mteCodPessoa = D.CodPessoa WHERE D.DataPte = ?"
        sChecaConexao("Carrega")
        If pCodPessoa <> 0 Then
            mDiasPonte = fLista(sSQL & " AND D.CodPessoa = ? ORDER BY M.mteNomeExtenso", o77CadHorario.fData(pDataPte), pCodPessoa)
        Else
            mDiasPonte = fLista(sSQL & " ORDER BY M.mteNomeExtenso", o77CadHorario.fData(pDataPte))
        End If
    End Sub

    ''' <summary>The bridge days registered, one entry a day with its range and hours.</summary>
    Public Sub CarregaDatas()
        sChecaConexao("CarregaDatas")
        mDiasPonte = fLista("SELECT DataPte, MIN(Inicio) AS Inicio, MAX(Fim) AS Fim, MAX(Horas) AS Horas FROM CPA_DIA_PONTE GROUP BY DataPte ORDER BY DataPte")
    End Sub

    ''' <summary>
    ''' Loads the person's bridge days into DiasPonte and tells whether there is any: pTipo 0 those
    ''' whose compensation range holds the date pValor, 1 those whose range starts in the
    ''' competence pValor, 2 those whose range ends in it (where the hours still owed are posted).
    ''' </summary>
    Public Function BuscaDiaPonte(ByVal pCodPessoa As Integer, ByVal pValor As Object, ByVal pTipo As Short) As Boolean
        sChecaConexao("BuscaDiaPonte")
        Select Case pTipo
            Case 0
                mDiasPonte = fLista("SELECT * FROM CPA_DIA_PONTE WHERE CodPessoa = ? AND Inicio <= ? AND Fim >= ? ORDER BY DataPte",
                                    pCodPessoa, o77CadHorario.fData(pValor), o77CadHorario.fData(pValor))
            Case 1
                mDiasPonte = fLista("SELECT * FROM CPA_DIA_PONTE WHERE CodPessoa = ? AND CompetInicio = ? ORDER BY DataPte", pCodPessoa, CInt(Val(pValor)))
            Case Else
                mDiasPonte = fLista("SELECT * FROM CPA_DIA_PONTE WHERE CodPessoa = ? AND CompetFim = ? ORDER BY DataPte", pCodPessoa, CInt(Val(pValor)))
        End Select
        Return mDiasPonte.Count() > 0
    End Function

    ''' <summary>True when a bridge day of the person falls from pObjeto.Inicio to pObjeto.Fim.</summary>
    Public Function ExisteDiaPonte(ByVal pObjeto As o77DiaPonte) As Boolean
        sChecaConexao("ExisteDiaPonte")
        Return fConta("SELECT COUNT(*) AS Tot FROM CPA_DIA_PONTE WHERE CodPessoa = ? AND DataPte >= ? AND DataPte <= ?",
                      pObjeto.CodPessoa, o77CadHorario.fData(pObjeto.Inicio), o77CadHorario.fData(pObjeto.Fim)) > 0
    End Function

    ''' <summary>False when the range overlaps the range of another bridge day of the person.</summary>
    Public Function ValidaPeriodo(ByVal pObjeto As o77DiaPonte) As Boolean
        sChecaConexao("ValidaPeriodo")
        With pObjeto
            Return fConta("SELECT COUNT(*) AS Tot FROM CPA_DIA_PONTE WHERE CodPessoa = ? AND DataPte <> ? AND Inicio <= ? AND Fim >= ?",
                          .CodPessoa, o77CadHorario.fData(.DataPte), o77CadHorario.fData(.Fim), o77CadHorario.fData(.Inicio)) = 0
        End With
    End Function

    Public Sub Inclui(ByVal pObjeto As o77DiaPonte)
        sChecaConexao("Inclui")
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "INSERT INTO CPA_DIA_PONTE (CodPessoa, DataPte, Inicio, Fim, Horas, HorasDebito, SaldoPago, CompetInicio, CompetFim, IndiceInicio, IndiceFim) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                                   .CodPessoa, o77CadHorario.fData(.DataPte), o77CadHorario.fData(.Inicio), o77CadHorario.fData(.Fim), .Horas, .HorasDebito, .SaldoPago,
                                   CInt(Val(.CompetInicio)), CInt(Val(.CompetFim)), .IndiceInicio, .IndiceFim)
        End With
    End Sub

    Public Sub Exclui(ByVal pObjeto As o77DiaPonte)
        sChecaConexao("Exclui")
        o77CadHorario.sExecuta(mCnx, "DELETE FROM CPA_DIA_PONTE WHERE CodPessoa = ? AND DataPte = ?", pObjeto.CodPessoa, o77CadHorario.fData(pObjeto.DataPte))
    End Sub

    Private Function fConta(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Integer
        Dim TRs As Recordset = o77CadHorario.fAbre(mCnx, pSQL, pValores)
        fConta = CInt(o77CadHorario.fNum(TRs.Fields("Tot").Value))
        TRs.Close()
    End Function

    Private Function fLista(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Collection
        Dim TRs As Recordset
        Dim TObj As o77DiaPonte
        Dim i As Integer
        Dim sCampo As String
        fLista = New Collection
        TRs = o77CadHorario.fAbre(mCnx, pSQL, pValores)
        Do While Not TRs.EOF
            TObj = New o77DiaPonte
            With TObj
                ' Only the columns the query brings are read.
                For i = 0 To TRs.Fields.Count - 1
                    sCampo = UCase(TRs.Fields(i).Name)
                    Select Case sCampo
                        Case "CODPESSOA" : .CodPessoa = CInt(o77CadHorario.fNum(TRs.Fields(i).Value))
                        Case "DATAPTE" : .DataPte = o77CadHorario.fTxtData(TRs.Fields(i).Value)
                        Case "INICIO" : .Inicio = o77CadHorario.fTxtData(TRs.Fields(i).Value)
                        Case "FIM" : .Fim = o77CadHorario.fTxtData(TRs.Fields(i).Value)
                        Case "HORAS" : .Horas = CShort(o77CadHorario.fNum(TRs.Fields(i).Value))
                        Case "HORASDEBITO" : .HorasDebito = CShort(o77CadHorario.fNum(TRs.Fields(i).Value))
                        Case "SALDOPAGO" : .SaldoPago = CShort(o77CadHorario.fNum(TRs.Fields(i).Value))
                        Case "COMPETINICIO" : .CompetInicio = "" & TRs.Fields(i).Value
                        Case "COMPETFIM" : .CompetFim = "" & TRs.Fields(i).Value
                        Case "INDICEINICIO" : .IndiceInicio = CShort(o77CadHorario.fNum(TRs.Fields(i).Value))
                        Case "INDICEFIM" : .IndiceFim = CShort(o77CadHorario.fNum(TRs.Fields(i).Value))
                        Case "MTENROMATREXTERNO" : .Matricula = "" & TRs.Fields(i).Value
                        Case "MTENOMEEXTENSO" : .Nome = "" & TRs.Fields(i).Value
                    End Select
                Next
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
