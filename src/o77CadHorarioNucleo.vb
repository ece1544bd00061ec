' Stands in for the missing set of o77HorarioNucleo (CPA_HORARIO_NUCLEO, one row a schedule of
' the company P_EmpHorar), with the time conversions of o77CadHorario for its screen.
Option Strict Off
Option Explicit On

Imports ADODB

''' <summary>
''' Callers must set BDConexao and BDClasse before Carrega or Exclui, because sChecaConexao raises
''' error 1002 when the connection is missing and 1020 while BDClasse still holds -1. The company
''' key never comes from a caller: each statement here uses CR77Lib.P_EmpHorar.
''' </summary>
Friend Class o77CadHorarioNucleo
    Implements System.IDisposable

    Const ctObj As String = "o77CadHorarioNucleo:"
    Const ctErr As String = "HUMANUS"
    Private mCnx As Connection = Nothing
    ''' <summary>
    ''' -1 marks that BDClasse was never assigned. sChecaConexao refuses to run while it holds that
    ''' value, so explicitly assigning -1 also blocks the calls that check it.
    ''' </summary>
    Private mTipoBanco As Short = -1
    Private mHorariosNucleo As Collection
    ''' <summary>
    ''' The three conversion methods below hand their arguments straight to this instance and return
    ''' its result unchanged.
    ''' </summary>
    Private mConv As New o77CadHorario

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

    ' Nothing when the last Carrega found no row.
    Public ReadOnly Property HorariosNucleo() As Collection
        Get
            HorariosNucleo = mHorariosNucleo
        End Get
    End Property

    Public Sub Carrega(ByVal pCodHorario As String)
        Dim TRs As Recordset
        Dim TObj As o77HorarioNucleo
        sChecaConexao("Carrega")
        ' A fresh collection is made on each call, so rows of an earlier schedule never carry
        ' over. The end of the method turns it into Nothing when no row matched.
        mHorariosNucleo = New Collection
        TRs = o77CadHorario.fAbre(mCnx, "SELECT * FROM CPA_HORARIO_NUCLEO WHERE CodEmpHorario = ? AND CodHorario = ?", CR77Lib.P_EmpHorar, pCodHorario)
        Do While Not TRs.EOF
            TObj = New o77HorarioNucleo
            With TObj
                .CodHorario = "" & TRs.Fields("CodHorario").Value
                ' Each time column passes through o77CadHorario.fNum and then CShort, which raises
                ' an overflow error for a value outside -32768 to 32767.
                .EntInicio = CShort(o77CadHorario.fNum(TRs.Fields("EntInicio").Value))
                .EntFim = CShort(o77CadHorario.fNum(TRs.Fields("EntFim").Value))
                .IntInicio = CShort(o77CadHorario.fNum(TRs.Fields("IntInicio").Value))
                .IntFim = CShort(o77CadHorario.fNum(TRs.Fields("IntFim").Value))
                .IntMin = CShort(o77CadHorario.fNum(TRs.Fields("IntMin").Value))
                .IntMax = CShort(o77CadHorario.fNum(TRs.Fields("IntMax").Value))
                .SaidaInicio = CShort(o77CadHorario.fNum(TRs.Fields("SaidaInicio").Value))
                .SaidaFim = CShort(o77CadHorario.fNum(TRs.Fields("SaidaFim").Value))
            End With
            mHorariosNucleo.Add(TObj)
            TRs.MoveNext()
        Loop
        TRs.Close()
        If mHorariosNucleo.Count() = 0 Then mHorariosNucleo = Nothing
    End Sub

    ' Writes the core times of the schedule, replacing the ones it had.
    Public Sub Inclui(ByVal pObjeto As o77HorarioNucleo)
        ' Deleting first makes Inclui a replace: the schedule's rows for the company go, then the
        ' single new row is written. Exclui also performs the connection check for this method, so
        ' it has to run before the INSERT.
        Exclui(pObjeto)
        With pObjeto
            o77CadHorario.sExecuta(mCnx, "INSERT INTO CPA_HORARIO_NUCLEO (CodEmpHorario, CodHorario, EntInicio, EntFim, IntInicio, IntFim, IntMin, IntMax, SaidaInicio, SaidaFim) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                                   CR77Lib.P_EmpHorar, .CodHorario, .EntInicio, .EntFim, .IntInicio, .IntFim, .IntMin, .IntMax, .SaidaInicio, .SaidaFim)
        End With
    End Sub

    Public Sub Exclui(ByVal pObjeto As o77HorarioNucleo)
        sChecaConexao("Exclui")
        ' The key is only company plus schedule, so every core row of the schedule is removed at
        ' once.
        o77CadHorario.sExecuta(mCnx, "DELETE FROM CPA_HORARIO_NUCLEO WHERE CodEmpHorario = ? AND CodHorario = ?", CR77Lib.P_EmpHorar, pObjeto.CodHorario)
    End Sub

    Public Function ConvHora2Inteiro(ByVal pHora As Object) As Short
        Return mConv.ConvHora2Inteiro(pHora)
    End Function

    Public Function ConvInt2Hora(ByVal pMinutos As Object, ByVal pSeparador As String) As String
        Return mConv.ConvInt2Hora(pMinutos, pSeparador)
    End Function

    Public Function ValidaHora(ByVal pHora As String) As Boolean
        Return mConv.ValidaHora(pHora)
    End Function

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    Public Sub Dispose() Implements System.IDisposable.Dispose
        mCnx = Nothing
    End Sub
End Class
