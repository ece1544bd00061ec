' Stands in for the missing calendar of a schedule group (RGL_HORARIO_CALENDARIO): the days
' (Data, dd/mm/yyyy) of a group with their TipoOcorrencia, 1 rest (DSR), 2 holiday, 3
' compensation, 4 no work, 5 void. The screens paint each type in a colour of their own, kept
' in RGL_CALENDARIO_CORES (TipoDaCor 0 rest, 1 holiday, 2 plain day, 3 compensation, 4 no
' work, 5 void), as F77RelFreq reads it.
Option Strict Off
Option Explicit On

Friend Class o76HorarioCalendario
    Inherits o76Conjunto

    Public Property CodEmpresa As String = ""
    Public Property CodGrupo As String = ""
    Public Property Data As String = ""
    Public Property TipoOcorrencia As Short

    ' Colours (OLE, &HBBGGRR) of the types before any is chosen.
    Private Shared ReadOnly mCorPadrao() As Integer = {&HFFC0C0, &HC0C0FF, &HFFFFFF, &HC0FFC0, &HC0FFFF, &HC0C0C0}

    Protected Overrides ReadOnly Property Tabela() As String
        Get
            Return "RGL_HORARIO_CALENDARIO"
        End Get
    End Property
    Protected Overrides ReadOnly Property Colunas() As String()
        Get
            Return New String() {"CodEmpresa", "CodGrupo", "@Dia:Data", "TipoOcorrencia"}
        End Get
    End Property
    Protected Overrides ReadOnly Property NroChaves() As Short
        Get
            Return 3
        End Get
    End Property

    ' The days of the group from pDataI to pDataF.
    Public Sub MontaSet(ByVal pDataI As String, ByVal pDataF As String)
        sMonta(fFiltroChave(2) & " AND Dia >= ? AND Dia <= ?", "Dia", CodEmpresa, CodGrupo, o77CadHorario.fData(pDataI), o77CadHorario.fData(pDataF))
    End Sub

    ' Clears the group's days from pDataI to pDataF.
    Public Sub Exclui(ByVal pDataI As String, ByVal pDataF As String)
        sApaga("CodEmpresa = ? AND CodGrupo = ? AND Dia >= ? AND Dia <= ?", CodEmpresa, CodGrupo, o77CadHorario.fData(pDataI), o77CadHorario.fData(pDataF))
    End Sub

    ' Marks the day Data of the group with TipoOcorrencia.
    Public Sub Salva()
        sGrava()
    End Sub

    Public Function GetCorDia(ByVal pTipoDia As Short) As Integer
        Dim TRs As ADODB.Recordset
        GetCorDia = If(pTipoDia >= 0 And pTipoDia <= UBound(mCorPadrao), mCorPadrao(Math.Max(pTipoDia, CShort(0))), &HFFFFFF)
        If BDConexao Is Nothing Then Exit Function
        TRs = o77CadHorario.fAbre(BDConexao, "SELECT CodigoDaCor FROM RGL_CALENDARIO_CORES WHERE TipoDaCor = ?", pTipoDia)
        If Not TRs.EOF Then GetCorDia = CInt(o77CadHorario.fNum(TRs.Fields("CodigoDaCor").Value))
        TRs.Close()
    End Function

    Public Sub SetCorDia(ByVal pTipoDia As Short, ByVal pCor As Integer)
        sChecaConexao("SetCorDia")
        o77CadHorario.sExecuta(BDConexao, "DELETE FROM RGL_CALENDARIO_CORES WHERE TipoDaCor = ?", pTipoDia)
        o77CadHorario.sExecuta(BDConexao, "INSERT INTO RGL_CALENDARIO_CORES (TipoDaCor, CodigoDaCor) VALUES (?, ?)", pTipoDia, pCor)
    End Sub
End Class
