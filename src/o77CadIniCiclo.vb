Option Strict Off
Option Explicit On

Imports ADODB

''' <summary>
''' Stands in for the missing set of o77IniCiclo, kept in CPA_HORARIO_INICIO_CICLO (one row per
''' schedule and competence).
''' </summary>
Friend Class o77CadIniCiclo
    Implements System.IDisposable

    Const ctObj As String = "o77CadIniCiclo:"
    Const ctErr As String = "HUMANUS"
    Private mCnx As Connection = Nothing
    Private mTipoBanco As Short = -1
    Private mInicCiclos As Collection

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

    ''' <summary>Nothing when the last Carrega found no entry.</summary>
    Public ReadOnly Property InicCiclos() As Collection
        Get
            InicCiclos = mInicCiclos
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77IniCiclo
        Get
            Item = CType(mInicCiclos.Item(pIndice), o77IniCiclo)
        End Get
    End Property

    ''' <summary>The entries of a schedule: of one competence, or of all when pCompet is 0.</summary>
    Public Sub Carrega(ByVal pCodEmpHorario As String, ByVal pCodHorario As String, ByVal pCompet As Integer)
        Dim TRs As Recordset
        Dim TObj As o77IniCiclo
        Dim sSQL As String = "SELECT * FROM CPA_HORARIO_INICIO_CICLO WHERE CodEmpHorario = ? AND CodHorario = ?"
        Dim vPar As New List(Of Object) From {pCodEmpHorario, pCodHorario}

        sChecaConexao("Carrega")
        If pCompet <> 0 Then
            sSQL &= " AND Compet = ?"
            vPar.Add(pCompet)
        End If
        mInicCiclos = New Collection
        TRs = o77CadHorario.fAbre(mCnx, sSQL & " ORDER BY Compet", vPar.ToArray)
        Do While Not TRs.EOF
            TObj = New o77IniCiclo
            With TObj
                .CodEmpHorario = "" & TRs.Fields("CodEmpHorario").Value
                .CodHorario = "" & TRs.Fields("CodHorario").Value
                .Compet = CInt(o77CadHorario.fNum(TRs.Fields("Compet").Value))
                .Ciclo = CShort(o77CadHorario.fNum(TRs.Fields("Ciclo").Value))
            End With
            mInicCiclos.Add(TObj)
            TRs.MoveNext()
        Loop
        TRs.Close()
        If mInicCiclos.Count() = 0 Then mInicCiclos = Nothing
    End Sub

    Public Sub Inclui(ByVal pObjeto As o77IniCiclo)
        sChecaConexao("Inclui")
        Exclui(pObjeto)
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "INSERT INTO CPA_HORARIO_INICIO_CICLO (CodEmpHorario, CodHorario, Compet, Ciclo) VALUES (?, ?, ?, ?)",
                                   .CodEmpHorario, .CodHorario, .Compet, .Ciclo)
        End With
    End Sub

    Public Sub Edita(ByVal pObjeto As o77IniCiclo)
        sChecaConexao("Edita")
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "UPDATE CPA_HORARIO_INICIO_CICLO SET Ciclo = ? WHERE CodEmpHorario = ? AND CodHorario = ? AND Compet = ?",
                                   .Ciclo, .CodEmpHorario, .CodHorario, .Compet)
        End With
    End Sub

    Public Sub Exclui(ByVal pObjeto As o77IniCiclo)
        sChecaConexao("Exclui")
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "DELETE FROM CPA_HORARIO_INICIO_CICLO WHERE CodEmpHorario = ? AND CodHorario = ? AND Compet = ?",
                                   .CodEmpHorario, .CodHorario, .Compet)
        End With
    End Sub

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        mCnx = Nothing
    End Sub
End Class
