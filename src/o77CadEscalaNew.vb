Option Strict Off
Option Explicit On

Imports ADODB

''' <summary>
''' Stands in for the missing set of o77EscalaNew (CPA_ESCALA). The roster days themselves are
''' CPA_ESCALA_PADRAO and CPA_ESCALA_DETALHE, which the screens and o77CadEscDetalheNew write.
''' </summary>
Friend Class o77CadEscalaNew
    Implements System.IDisposable

    Const ctObj As String = "o77CadEscalaNew:"
    Const ctErr As String = "HUMANUS"
    Private mCnx As Connection = Nothing
    Private mTipoBanco As Short = -1
    Private mEscalas As Collection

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

    Public Property CodEmpresa As String = ""

    ''' <summary>Nothing when the last Carrega found no roster.</summary>
    Public ReadOnly Property Escalas() As Collection
        Get
            Escalas = mEscalas
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77EscalaNew
        Get
            Item = CType(mEscalas.Item(pIndice), o77EscalaNew)
        End Get
    End Property

    ''' <summary>The company's rosters of a competence (0: every competence), one code or all.</summary>
    Public Sub Carrega(ByVal pCompetencia As Integer, ByVal pCodEscala As String)
        Dim TRs As Recordset
        Dim TObj As o77EscalaNew
        Dim sSQL As String = "SELECT * FROM CPA_ESCALA WHERE CodEmpresa = ?"
        Dim vPar As New List(Of Object) From {CodEmpresa}

        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr)
        If pCompetencia <> 0 Then
            sSQL &= " AND Competencia = ?"
            vPar.Add(pCompetencia)
        End If
        If Trim(pCodEscala) <> "" Then
            sSQL &= " AND CodEscala = ?"
            vPar.Add(pCodEscala)
        End If
        mEscalas = New Collection
        TRs = o77CadHorario.fAbre(mCnx, sSQL & " ORDER BY Competencia DESC, CodEscala", vPar.ToArray)
        Do While Not TRs.EOF
            TObj = New o77EscalaNew
            With TObj
                .CodEmpresa = "" & TRs.Fields("CodEmpresa").Value
                .Competencia = CInt(o77CadHorario.fNum(TRs.Fields("Competencia").Value))
                .CodEscala = "" & TRs.Fields("CodEscala").Value
                .Descricao = "" & TRs.Fields("Descricao").Value
            End With
            mEscalas.Add(TObj)
            TRs.MoveNext()
        Loop
        TRs.Close()
        If mEscalas.Count() = 0 Then mEscalas = Nothing
    End Sub

    ''' <summary>Renames the roster: the description of the code in every competence.</summary>
    Public Sub Edita(ByVal pObjeto As o77EscalaNew)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Edita", Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Edita", Nothing, ctErr)
        o77CadHorario.sExecuta(mCnx, "UPDATE CPA_ESCALA SET Descricao = ? WHERE CodEmpresa = ? AND CodEscala = ?",
                               pObjeto.Descricao, CodEmpresa, pObjeto.CodEscala)
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        mCnx = Nothing
    End Sub
End Class
