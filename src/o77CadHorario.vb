' Stands in for the missing set of o77Horario: the ponto schedules (CPA_HORARIO with the
' description and group of RGL_HORARIO), their journeys (CPA_HORARIO_JORNADA), the group
' calendars (RGL_HORARIO_CALENDARIO, FILIAL_CALENDARIO) and the conversions of times to minutes
' that the screens and the processing share. The Friend Shared helpers run parameterised SQL
' for the other schedule classes too.
Option Strict Off
Option Explicit On

Imports ADODB

''' <summary>
''' Loads and writes ponto schedules and their day journeys, reads group and branch calendars, and
''' converts times to and from minutes. The Friend Shared helpers at the end bind every "?" of every
''' statement, here and in the other schedule classes. Instance methods need BDConexao and BDClasse
''' set first.
''' </summary>
Friend Class o77CadHorario
    Implements System.IDisposable

    Const ctObj As String = "o77CadHorario:"
    Const ctErr As String = "HUMANUS"
    ''' <summary>
    ''' Checked by sChecaConexao; error 1002 is raised while it is Nothing.
    ''' </summary>
    Private mCnx As Connection = Nothing
    ''' <summary>
    ''' -1 until BDClasse is set; error 1020 is raised while it stays so.
    ''' </summary>
    Private mTipoBanco As Short = -1
    Private mHorarios As Collection

    ''' <summary>
    ''' The LEFT JOINs keep a CPA_HORARIO row even when it has no matching RGL_HORARIO or group, and
    ''' the joined names then read as "" in fLeHorario. The aliases give the joined columns names of
    ''' their own beside C.*.
    ''' </summary>
    Private Const ctSelHorario As String = "SELECT C.*, H.Descricao AS DescrHorario, H.CodGrupo AS CodGrupoHor, G.Descricao AS DescrGrupo" &
        " FROM (CPA_HORARIO C LEFT JOIN RGL_HORARIO H ON H.CodEmpresa = C.CodEmpHorario AND H.CodHorario = C.CodHorario)" &
        " LEFT JOIN RGL_GRUPO_HORARIO G ON G.CodEmpresa = H.CodEmpresa AND G.CodGrupo = H.CodGrupo"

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

    ' Nothing when the last Carrega found no schedule.
    Public ReadOnly Property Horarios() As Collection
        Get
            Horarios = mHorarios
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Horario
        Get
            Item = CType(mHorarios.Item(pIndice), o77Horario)
        End Get
    End Property

    ' Loads the schedules of the company: one code, or all when pCodHorario is empty. pTipoCiclo
    ' 0 to 5 keeps that cycle type only; empty or 6 (Todos) keeps every type.
    Public Sub Carrega(ByVal pCodEmpHorario As String, ByVal pCodHorario As String, ByVal pTipoCiclo As String)
        Dim TRs As Recordset
        ' The SQL text and vPar grow together, so each added marker has its value at the same
        ' position.
        Dim sSQL As String = ctSelHorario & " WHERE C.CodEmpHorario = ?"
        Dim vPar As New List(Of Object) From {pCodEmpHorario}

        sChecaConexao("Carrega")
        If Trim(pCodHorario) <> "" Then
            sSQL &= " AND C.CodHorario = ?"
            vPar.Add(pCodHorario)
        End If
        ' For example, "3" keeps TipoCiclo 3, while "", "6" or "x" add no filter. "2.5" passes the
        ' range test and CShort rounds it to 2.
        If Trim(pTipoCiclo) <> "" AndAlso IsNumeric(pTipoCiclo) AndAlso Val(pTipoCiclo) >= 0 AndAlso Val(pTipoCiclo) <= 5 Then
            sSQL &= " AND C.TipoCiclo = ?"
            vPar.Add(CShort(Val(pTipoCiclo)))
        End If
        sSQL &= " ORDER BY C.CodHorario"

        mHorarios = New Collection
        TRs = fAbre(mCnx, sSQL, vPar.ToArray)
        Do While Not TRs.EOF
            mHorarios.Add(fLeHorario(TRs))
            TRs.MoveNext()
        Loop
        TRs.Close()
        ' Callers must test Horarios for Nothing; an empty result is never left as an empty
        ' Collection.
        If mHorarios.Count() = 0 Then mHorarios = Nothing
    End Sub

    ' The ponto schedule of a code, of the schedule company P_EmpHorar or else of pCodEmpresa
    ' (callers pass the person's company). When the code is not in CPA_HORARIO the result has an
    ' empty CodHorario.
    Public Function BuscaHorario(ByVal pCodEmpresa As String, ByVal pCodHorario As String) As o77Horario
        Dim TRs As Recordset
        sChecaConexao("BuscaHorario")
        BuscaHorario = New o77Horario
        ' The marker list is {code, P_EmpHorar, company, P_EmpHorar}. The ORDER BY puts rows of
        ' P_EmpHorar first, so when both companies have the code, the P_EmpHorar row is the one
        ' read.
        TRs = fAbre(mCnx, ctSelHorario & " WHERE C.CodHorario = ? AND C.CodEmpHorario IN (?, ?) ORDER BY C.CodEmpHorario = ? DESC",
                    pCodHorario, CR77Lib.P_EmpHorar, pCodEmpresa, CR77Lib.P_EmpHorar)
        ' Only the first row is used. With none, the New o77Horario from above is returned.
        If Not TRs.EOF Then BuscaHorario = fLeHorario(TRs)
        TRs.Close()
    End Function

    ' The group of the HR schedule (RGL_HORARIO) with its daily load in hours.
    Public Function BuscaHorarioBase(ByVal pCodEmpHorario As String, ByVal pCodHorario As String) As o77GrupoHorario
        Dim TRs As Recordset
        sChecaConexao("BuscaHorarioBase")
        BuscaHorarioBase = New o77GrupoHorario
        ' The implicit inner join returns no row when the schedule has no group. The
        ' o77GrupoHorario is then returned as New created it.
        TRs = fAbre(mCnx, "SELECT G.CodGrupo, G.Descricao, G.CHDiaria FROM RGL_HORARIO H, RGL_GRUPO_HORARIO G" &
                    " WHERE H.CodEmpresa = ? AND H.CodHorario = ? AND G.CodEmpresa = H.CodEmpresa AND G.CodGrupo = H.CodGrupo",
                    pCodEmpHorario, pCodHorario)
        If Not TRs.EOF Then
            With BuscaHorarioBase
                .CodGrupo = "" & TRs.Fields("CodGrupo").Value
                .Descricao = "" & TRs.Fields("Descricao").Value
                ' CHDiaria stays the Double that fNum returns, with no rounding.
                .CHDiaria = fNum(TRs.Fields("CHDiaria").Value)
            End With
        End If
        TRs.Close()
    End Function

    ' The journey of a schedule on one day of its cycle (normal schedules: cycle 1, weekday 0).
    ' With no row the result has Ciclo 0 and no times.
    Public Function GetJornadaDia(ByVal pCodEmpHorario As String, ByVal pCodHorario As String, ByVal pCiclo As Short, ByVal pDiaSemana As Short) As o77HorarioJornada
        Dim TRs As Recordset
        sChecaConexao("GetJornadaDia")
        GetJornadaDia = New o77HorarioJornada
        TRs = fAbre(mCnx, "SELECT * FROM CPA_HORARIO_JORNADA WHERE CodEmpHorario = ? AND CodHorario = ? AND Ciclo = ? AND DiaSemana = ?",
                    pCodEmpHorario, pCodHorario, pCiclo, pDiaSemana)
        ' Only an exact match on company, schedule, cycle and weekday is read.
        If Not TRs.EOF Then GetJornadaDia = fLeJornada(TRs)
        TRs.Close()
    End Function

    ' Every journey of every schedule of the company.
    Public Function GetListaJornadas(ByVal pCodEmpHorario As String) As List(Of o77HorarioJornada)
        Dim TRs As Recordset
        sChecaConexao("GetListaJornadas")
        GetListaJornadas = New List(Of o77HorarioJornada)
        ' Ordered by schedule, then cycle, then weekday, so a caller can walk each schedule's days
        ' in sequence.
        TRs = fAbre(mCnx, "SELECT * FROM CPA_HORARIO_JORNADA WHERE CodEmpHorario = ? ORDER BY CodHorario, Ciclo, DiaSemana", pCodEmpHorario)
        Do While Not TRs.EOF
            GetListaJornadas.Add(fLeJornada(TRs))
            TRs.MoveNext()
        Loop
        TRs.Close()
    End Function

    ' The calendar type of a day for a schedule group: 0 a plain day, 1 rest, 2 holiday, 3 and up
    ' compensation and the like (any non-zero value is a day off).
    Public Function DiaCalendario(ByVal pCodEmpresa As String, ByVal pCodGrupo As String, ByVal pData As String) As Short
        Dim TRs As Recordset
        sChecaConexao("DiaCalendario")
        TRs = fAbre(mCnx, "SELECT TipoOcorrencia FROM RGL_HORARIO_CALENDARIO WHERE CodEmpresa = ? AND CodGrupo = ? AND Dia = ?",
                    pCodEmpresa, pCodGrupo, fData(pData))
        ' With no calendar row the function returns its default 0, a plain day.
        If Not TRs.EOF Then DiaCalendario = CShort(fNum(TRs.Fields("TipoOcorrencia").Value))
        TRs.Close()
    End Function

    ' The same for the calendar of a branch (FILIAL_CALENDARIO).
    Public Function DiaCalendarioFilial(ByVal pCodEmpresa As String, ByVal pNroFilial As Integer, ByVal pData As String) As Short
        Dim TRs As Recordset
        sChecaConexao("DiaCalendarioFilial")
        TRs = fAbre(mCnx, "SELECT TipoOcorrencia FROM FILIAL_CALENDARIO WHERE CodEmpresa = ? AND NroFilial = ? AND Dia = ?",
                    pCodEmpresa, pNroFilial, fData(pData))
        ' As above: a missing row gives 0.
        If Not TRs.EOF Then DiaCalendarioFilial = CShort(fNum(TRs.Fields("TipoOcorrencia").Value))
        TRs.Close()
    End Function

    ' The days of a group's calendar in a range, as o77DiaCalendario.
    Public Function BuscaCalendario(ByVal pCodEmpresa As String, ByVal pCodGrupo As String, ByVal pDataI As String, ByVal pDataF As String) As Collection
        Dim TRs As Recordset
        Dim TDia As o77DiaCalendario
        sChecaConexao("BuscaCalendario")
        BuscaCalendario = New Collection
        ' Both ends of the range are included. Only stored days appear, and any day absent from
        ' the list is a plain day.
        TRs = fAbre(mCnx, "SELECT Dia, TipoOcorrencia FROM RGL_HORARIO_CALENDARIO WHERE CodEmpresa = ? AND CodGrupo = ? AND Dia >= ? AND Dia <= ? ORDER BY Dia",
                    pCodEmpresa, pCodGrupo, fData(pDataI), fData(pDataF))
        Do While Not TRs.EOF
            TDia = New o77DiaCalendario
            TDia.Data = fTxtData(TRs.Fields("Dia").Value)
            TDia.Ocorrencia = CShort(fNum(TRs.Fields("TipoOcorrencia").Value))
            BuscaCalendario.Add(TDia)
            TRs.MoveNext()
        Loop
        TRs.Close()
    End Function

    ' The next free ACJEF schedule code of the company.
    Public Function ProximoCJEF() As Integer
        Dim TRs As Recordset
        sChecaConexao("ProximoCJEF")
        ' Uses CR77Lib.P_EmpHorar rather than a parameter. MAX over no rows still returns one Null
        ' row, which fNum reads as 0, so the first code is 1.
        TRs = fAbre(mCnx, "SELECT MAX(CodigoCJEF) AS Ult FROM CPA_HORARIO WHERE CodEmpHorario = ?", CR77Lib.P_EmpHorar)
        If Not TRs.EOF Then ProximoCJEF = CInt(fNum(TRs.Fields("Ult").Value))
        TRs.Close()
        ProximoCJEF += 1
    End Function

    ' The caption of a cycle type, in the order of the screens' lists.
    Public Function GetTipoCiclo(ByVal pTipoCiclo As Short) As String
        ' 1 gives "7 dias", 2 gives "14 dias", up to 5 with "35 dias". Zero, negatives and values
        ' over 5 give "Normal".
        If pTipoCiclo <= 0 Or pTipoCiclo > 5 Then Return "Normal"
        Return CStr(pTipoCiclo * 7) & " dias"
    End Function

    ' "hh:mm", "hhmm", a time or a date-time value to minutes from midnight.
    Public Function ConvHora2Inteiro(ByVal pHora As Object) As Short
        Dim s As String
        Dim vPartes() As String
        If pHora Is Nothing OrElse IsDBNull(pHora) Then Return 0
        If TypeOf pHora Is Date Then Return CShort(CDate(pHora).Hour * 60 + CDate(pHora).Minute)
        If TypeOf pHora Is TimeSpan Then Return CShort(CType(pHora, TimeSpan).Hours * 60 + CType(pHora, TimeSpan).Minutes)
        ' Strips underscores and spaces left by masked input, so "__:__" becomes ":" and returns
        ' 0.
        s = Trim(Replace(Replace(CStr(pHora), "_", ""), " ", ""))
        If s = "" Or s = ":" Then Return 0
        If InStr(s, ":") > 0 Then
            vPartes = Split(s, ":")
            ' "08:30" gives 8*60+30 = 510, and "8:" gives 480 because Val("") is 0. The result
            ' goes through CShort, so anything over 32767 minutes raises an overflow.
            Return CShort(Val(vPartes(0)) * 60 + Val(vPartes(1)))
        End If
        ' Left-pads to four digits: "830" becomes "0830", which gives 510, and "5" becomes "0005",
        ' which gives 5. Longer text keeps its length, so "12345" gives 123*60+45 = 7425.
        s = Right("0000" & s, Math.Max(4, Len(s)))
        Return CShort(Val(Left(s, Len(s) - 2)) * 60 + Val(Right(s, 2)))
    End Function

    ' Minutes to "hh" & pSeparador & "mm" (510, ":" gives "08:30"; 510, "" gives "0830").
    Public Function ConvInt2Hora(ByVal pMinutos As Object, ByVal pSeparador As String) As String
        Dim m As Integer
        ' Nothing, DBNull or blank input all count as 0 and give "00:00".
        If pMinutos Is Nothing OrElse IsDBNull(pMinutos) OrElse Trim(CStr(pMinutos)) = "" Then pMinutos = 0
        m = CInt(pMinutos)
        ' The sign goes in front: -90 gives "-01:30". Hours are not capped, so 6000 gives
        ' "100:00".
        ConvInt2Hora = If(m < 0, "-", "") & Format(Math.Abs(m) \ 60, "00") & pSeparador & Format(Math.Abs(m) Mod 60, "00")
    End Function

    ' Minutes to hours written as h.mm (510 gives 8.30).
    Public Function ConvInt2QH(ByVal pMinutos As Object) As Double
        Dim m As Integer
        If pMinutos Is Nothing OrElse IsDBNull(pMinutos) Then Return 0
        m = CInt(pMinutos)
        ' The minutes become the two decimals: 510 gives 8+30/100 = 8.3, and -90 gives -1.3.
        ConvInt2QH = Math.Sign(m) * ((Math.Abs(m) \ 60) + (Math.Abs(m) Mod 60) / 100)
    End Function

    ''' <summary>
    ''' Same h.mm result as ConvInt2QH.
    ''' </summary>
    Public Function ConvMin2Hora(ByVal pMinutos As Object) As Double
        Return ConvInt2QH(pMinutos)
    End Function

    ' Hours to minutes: h.mm (8.30 gives 510), or decimal hours (8.5 gives 510) when pDecimal.
    Public Function ConvQH2Inteiro(ByVal pHoras As Double, ByVal pDecimal As Boolean) As Integer
        ' Fix truncates towards zero, so -8.30 gives h = -8, and the fraction adds -30 for -510.
        Dim h As Integer = CInt(Fix(pHoras))
        If pDecimal Then Return CInt(Math.Round(pHoras * 60))
        ' Rounding absorbs binary error: (8.30-8)*100 is not exactly 30, but it rounds to 30,
        ' giving 510.
        Return h * 60 + CInt(Math.Round((pHoras - h) * 100))
    End Function

    ' True for "hh:mm" or "hhmm" with hours 0 to 23 and minutes 0 to 59.
    Public Function ValidaHora(ByVal pHora As String) As Boolean
        ' Only one form of separator is accepted: "08:30" becomes "0830" and is valid, while
        ' "8:30" becomes "830" and fails the length test.
        Dim s As String = Replace(Trim("" & pHora), ":", "")
        ' IsNumeric alone would accept signs and decimal separators, as in "-830" or "8.30". The
        ' extra tests reject them.
        If Len(s) <> 4 OrElse Not IsNumeric(s) OrElse InStr(s, "-") > 0 OrElse InStr(s, ".") > 0 OrElse InStr(s, ",") > 0 Then Return False
        ' "2400" fails on the hour and "0860" fails on the minutes.
        Return Val(Left(s, 2)) <= 23 And Val(Right(s, 2)) <= 59
    End Function

    ''' <summary>
    ''' The key columns come last so Inclui and Edita can share one value array. For the UPDATE, the
    ''' last two values bind to the WHERE.
    ''' </summary>
    Private Const ctColHorario As String = "TurnoUnico, CHDiaria, RepousoSemanal, TipoCiclo, DiaSemanaInicioCiclo, Compensatoria," &
        " Interjornada, IntervPreAssinalado, CodigoCJEF, ValorDSR, IntervaloAdicional, DescontaIntervaloTunico, MudaFlexFixo," &
        " HorarCargaReduzida, CodEmpHorario, CodHorario"

    ' The values of ctColHorario, in its order.
    Private Function fValHorario(ByVal pObjeto As o77Horario) As Object()
        With pObjeto
            Return New Object() {.TurnoUnico, .CHDiaria, .RepousoSemanal, .TipoCiclo, .DiaSemanaInicioCiclo, .Compensatoria,
                .Interjornada, .IntervPreAssinalado, .CodigoCJEF, .ValorDSR, .IntervaloAdicional, .DescontaIntervaloTunico, .MudaFlexFixo,
                .HorarCargaReduzida, .CodEmpHorario, .CodHorario}
        End With
    End Function

    Public Sub Inclui(ByVal pObjeto As o77Horario)
        sChecaConexao("Inclui")
        ' 16 columns and 16 markers, filled in the order of fValHorario.
        sExecuta(mCnx, "INSERT INTO CPA_HORARIO (" & ctColHorario & ") VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", fValHorario(pObjeto))
    End Sub

    Public Sub Edita(ByVal pObjeto As o77Horario)
        sChecaConexao("Edita")
        ' The key columns are removed, each comma becomes " = ?,", and a final " = ?" closes the
        ' list. That gives 14 SET markers, and the 2 keys fill the WHERE.
        sExecuta(mCnx, "UPDATE CPA_HORARIO SET " & Replace(Replace(ctColHorario, ", CodEmpHorario, CodHorario", ""), ",", " = ?,") &
                 " = ? WHERE CodEmpHorario = ? AND CodHorario = ?", fValHorario(pObjeto))
    End Sub

    ' Deletes the schedule and its journeys.
    Public Sub Exclui(ByVal pObjeto As o77Horario)
        sChecaConexao("Exclui")
        ' Journeys are deleted before their schedule row.
        sExecuta(mCnx, "DELETE FROM CPA_HORARIO_JORNADA WHERE CodEmpHorario = ? AND CodHorario = ?", pObjeto.CodEmpHorario, pObjeto.CodHorario)
        sExecuta(mCnx, "DELETE FROM CPA_HORARIO WHERE CodEmpHorario = ? AND CodHorario = ?", pObjeto.CodEmpHorario, pObjeto.CodHorario)
    End Sub

    ' Writes the journey of one day of the schedule, replacing the one stored for that day.
    Public Sub SalvaJornada(ByVal pJornada As o77HorarioJornada)
        sChecaConexao("SalvaJornada")
        With pJornada
            ' Deleting first keeps at most one journey per schedule, cycle and weekday. If the
            ' insert fails, that day's journey is already gone.
            sExecuta(mCnx, "DELETE FROM CPA_HORARIO_JORNADA WHERE CodEmpHorario = ? AND CodHorario = ? AND Ciclo = ? AND DiaSemana = ?",
                     .CodEmpHorario, .CodHorario, .Ciclo, .DiaSemana)
            ' 20 columns matched by 20 markers, in the order of the value list. The property names
            ' T1Inicio and Interv1fim map to Turno1Inicio and Interv1Fim.
            sExecuta(mCnx, "INSERT INTO CPA_HORARIO_JORNADA (CodEmpHorario, CodHorario, Ciclo, DiaSemana, Turno1Inicio, Turno1Fim, Turno2Inicio," &
                     " Turno2Fim, Folga, DispensaCalendario, TipoIntervalo1, TipoIntervalo2, Interv1Ini, Interv1Fim, Interv2Ini, Interv2Fim," &
                     " DurInterv1, DurInterv2, TUHorasTrab, TUInterv) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                     .CodEmpHorario, .CodHorario, .Ciclo, .DiaSemana, .T1Inicio, .T1Fim, .T2Inicio, .T2Fim, .Folga, .DispensaCalendario,
                     .TipoIntervalo1, .TipoIntervalo2, .Interv1Ini, .Interv1fim, .Interv2Ini, .Interv2fim, .DurInterv1, .DurInterv2,
                     .TUHorasTrab, .TUInterv)
        End With
    End Sub

    ''' <summary>
    ''' Reads one row of ctSelHorario, including its aliases. Null numbers become 0 through fNum,
    ''' and values beyond the range of Short raise in CShort.
    ''' </summary>
    Private Function fLeHorario(ByVal pRs As Recordset) As o77Horario
        fLeHorario = New o77Horario
        With fLeHorario
            .CodEmpHorario = "" & pRs.Fields("CodEmpHorario").Value
            .CodHorario = "" & pRs.Fields("CodHorario").Value
            .DescrHorario = "" & pRs.Fields("DescrHorario").Value
            .CodGrupo = "" & pRs.Fields("CodGrupoHor").Value
            .DescrGrupo = "" & pRs.Fields("DescrGrupo").Value
            .TurnoUnico = CShort(fNum(pRs.Fields("TurnoUnico").Value))
            .CHDiaria = CShort(fNum(pRs.Fields("CHDiaria").Value))
            .RepousoSemanal = CShort(fNum(pRs.Fields("RepousoSemanal").Value))
            .TipoCiclo = CShort(fNum(pRs.Fields("TipoCiclo").Value))
            .DiaSemanaInicioCiclo = CShort(fNum(pRs.Fields("DiaSemanaInicioCiclo").Value))
            .Compensatoria = CShort(fNum(pRs.Fields("Compensatoria").Value))
            .Interjornada = CShort(fNum(pRs.Fields("Interjornada").Value))
            .IntervPreAssinalado = CShort(fNum(pRs.Fields("IntervPreAssinalado").Value))
            .CodigoCJEF = CInt(fNum(pRs.Fields("CodigoCJEF").Value))
            .ValorDSR = fNum(pRs.Fields("ValorDSR").Value)
            .IntervaloAdicional = CShort(fNum(pRs.Fields("IntervaloAdicional").Value))
            .DescontaIntervaloTunico = CShort(fNum(pRs.Fields("DescontaIntervaloTunico").Value))
            .MudaFlexFixo = CShort(fNum(pRs.Fields("MudaFlexFixo").Value))
            .HorarCargaReduzida = CShort(fNum(pRs.Fields("HorarCargaReduzida").Value))
        End With
    End Function

    ''' <summary>
    ''' Reads one CPA_HORARIO_JORNADA row. Turno1Inicio and the other turn columns go to the T1/T2
    ''' properties, and Null numbers become 0.
    ''' </summary>
    Private Function fLeJornada(ByVal pRs As Recordset) As o77HorarioJornada
        fLeJornada = New o77HorarioJornada
        With fLeJornada
            .CodEmpHorario = "" & pRs.Fields("CodEmpHorario").Value
            .CodHorario = "" & pRs.Fields("CodHorario").Value
            .Ciclo = CShort(fNum(pRs.Fields("Ciclo").Value))
            .DiaSemana = CShort(fNum(pRs.Fields("DiaSemana").Value))
            .T1Inicio = CShort(fNum(pRs.Fields("Turno1Inicio").Value))
            .T1Fim = CShort(fNum(pRs.Fields("Turno1Fim").Value))
            .T2Inicio = CShort(fNum(pRs.Fields("Turno2Inicio").Value))
            .T2Fim = CShort(fNum(pRs.Fields("Turno2Fim").Value))
            .Folga = CShort(fNum(pRs.Fields("Folga").Value))
            .DispensaCalendario = CShort(fNum(pRs.Fields("DispensaCalendario").Value))
            .TipoIntervalo1 = CShort(fNum(pRs.Fields("TipoIntervalo1").Value))
            .TipoIntervalo2 = CShort(fNum(pRs.Fields("TipoIntervalo2").Value))
            .Interv1Ini = CShort(fNum(pRs.Fields("Interv1Ini").Value))
            .Interv1fim = CShort(fNum(pRs.Fields("Interv1Fim").Value))
            .Interv2Ini = CShort(fNum(pRs.Fields("Interv2Ini").Value))
            .Interv2fim = CShort(fNum(pRs.Fields("Interv2Fim").Value))
            .DurInterv1 = CShort(fNum(pRs.Fields("DurInterv1").Value))
            .DurInterv2 = CShort(fNum(pRs.Fields("DurInterv2").Value))
            .TUHorasTrab = CShort(fNum(pRs.Fields("TUHorasTrab").Value))
            .TUInterv = CShort(fNum(pRs.Fields("TUInterv").Value))
        End With
    End Function

    ''' <summary>
    ''' Shared guard of the public instance methods: error 1002 without a connection, error 1020
    ''' while BDClasse is unset.
    ''' </summary>
    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

#Region "SQL com parâmetros, usado pelas classes de horário"
    ' A command whose "?" marks take pValores in order: dates as dates, whole numbers as
    ' integers, other numbers as doubles, Nothing/DBNull as NULL, the rest as text.
    Friend Shared Function fComando(ByVal pCnx As Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Command
        ' The parameters are positional and named p0, p1 and so on, so the order of pValores must
        ' follow the "?" marks. An empty array gives UBound -1, and no parameter is appended.
        Dim TCmd As New Command
        Dim TTipo As DataTypeEnum
        Dim TTam As Integer
        Dim i As Integer
        Dim v As Object
        TCmd.ActiveConnection = pCnx
        TCmd.CommandText = pSQL
        For i = 0 To UBound(pValores)
            v = pValores(i)
            TTam = 0
            If v Is Nothing OrElse IsDBNull(v) Then
                ' Null is bound as a one-character text parameter with a DBNull value.
                TTipo = DataTypeEnum.adVarChar : v = DBNull.Value : TTam = 1
            ElseIf TypeOf v Is Date Then
                TTipo = DataTypeEnum.adDate
            ElseIf TypeOf v Is Boolean Then
                ' A Boolean is sent as the integer 1 or 0.
                TTipo = DataTypeEnum.adInteger : v = If(CBool(v), 1, 0)
            ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Byte Then
                TTipo = DataTypeEnum.adInteger
            ElseIf TypeOf v Is Long Then
                TTipo = DataTypeEnum.adBigInt
            ElseIf TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                TTipo = DataTypeEnum.adDouble
            Else
                ' Any other value is sent as text sized to its length, with a minimum of 1, so an
                ' empty string still gets size 1.
                TTipo = DataTypeEnum.adVarChar : v = CStr(v) : TTam = Math.Max(1, Len(v))
            End If
            TCmd.Parameters.Append(TCmd.CreateParameter("p" & i, TTipo, ParameterDirectionEnum.adParamInput, TTam, v))
        Next
        Return TCmd
    End Function

    Friend Shared Function fAbre(ByVal pCnx As Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Recordset
        ' Returns the Recordset from Execute, which the caller must Close.
        Return fComando(pCnx, pSQL, pValores).Execute()
    End Function

    Friend Shared Sub sExecuta(ByVal pCnx As Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object)
        ' The Recordset returned by Execute is discarded.
        fComando(pCnx, pSQL, pValores).Execute()
    End Sub

    ' A date written dd/mm/yyyy (or a Date) as a Date; blank as DBNull.
    Friend Shared Function fData(ByVal pData As Object) As Object
        Dim d As Date
        If pData Is Nothing OrElse IsDBNull(pData) Then Return DBNull.Value
        If TypeOf pData Is Date Then Return CDate(pData)
        ' Masked-empty input such as "__/__/____" counts as blank.
        If Trim(CStr(pData)) = "" Or Trim(CStr(pData)) = "__/__/____" Then Return DBNull.Value
        ' Accepts day/month/year with or without leading zeros, or year-month-day, each with or
        ' without a time, using the invariant culture.
        If Date.TryParseExact(Trim(CStr(pData)), New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "d/M/yyyy H:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"},
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
        ' Other text falls to CDate, which follows the current culture and raises on text it
        ' cannot read.
        Return CDate(pData)
    End Function

    ' A date read from the database as dd/mm/yyyy; Null as "".
    Friend Shared Function fTxtData(ByVal pValor As Object) As String
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return ""
        ' Passing through fData lets both Date and text values come out as dd/MM/yyyy.
        Return CDate(fData(pValor)).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Friend Shared Function fNum(ByVal pValor As Object) As Double
        If pValor Is Nothing OrElse IsDBNull(pValor) OrElse Trim(CStr(pValor)) = "" Then Return 0
        ' Text that is not numeric raises in CDbl.
        Return CDbl(pValor)
    End Function
#End Region

    Public Sub Dispose() Implements System.IDisposable.Dispose
        ' Releases the connection reference and the loaded schedules; the connection is not closed
        ' here.
        mCnx = Nothing
        mHorarios = Nothing
    End Sub
End Class
