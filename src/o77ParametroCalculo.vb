Option Strict Off
Option Explicit On

'=========================================================
'== Folhas calculadas de uma empresa por competência
'== (tabela PARAMCALC): código da folha, competência
'== (AAAAMM), vigência e característica. MontaSet abre a
'== lista e LeProximo anda nela; Retorno fica 0 enquanto
'== há linha lida.
'=========================================================
Friend Class o77ParametroCalculo

    Private mCnx As ADODB.Connection
    Private mLinhas As New List(Of Object())
    Private mPos As Integer

    Public CodEmpresa As String = ""
    Public CodFolha As String = ""
    Public DataCompetencia As Integer
    ' Com IntervCompet 1 a lista vai de CompetInicial a CompetFinal; senão é a de DataCompetencia.
    Public IntervCompet As Short
    Public CompetInicial As Integer
    Public CompetFinal As Integer
    ' 0: todas as folhas (o único valor que as telas usam).
    Public ValidFolha As Short
    ' dd/mm/aaaa
    Public DtInicVigencia As String = ""
    Public DtFimVigencia As String = ""
    Public CaracFolha As Short
    ' Com IdEspecif 1 só a folha CodFolha entra na lista.
    Public IdEspecif As Short
    Public TipoBanco As Short = -1
    ' pclReserva: 1º caractere folha encerrada, o resto a folha de apropriação.
    Public Reserva As String = ""
    Public Retorno As Short = 1

    Public Property BD() As ADODB.Connection
        Get
            Return mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public Sub MontaSet()
        Dim oRs As ADODB.Recordset
        Dim sSQL As String = "SELECT * FROM PARAMCALC WHERE pclCodEmpresa = ?"
        Dim vValores As New List(Of Object) From {CodEmpresa}
        If mCnx Is Nothing Then Err.Raise(1002, "o77ParametroCalculo:MontaSet", Nothing, "HUMANUS")
        If IntervCompet = 1 Then
            sSQL &= " AND pclDataCompetencia >= ? AND pclDataCompetencia <= ?"
            vValores.Add(CompetInicial)
            vValores.Add(CompetFinal)
        Else
            sSQL &= " AND pclDataCompetencia = ?"
            vValores.Add(DataCompetencia)
        End If
        If IdEspecif = 1 Then
            sSQL &= " AND pclCodFolha = ?"
            vValores.Add(CodFolha)
        End If
        oRs = fBDAbre(mCnx, sSQL & " ORDER BY pclDataCompetencia, pclCodFolha", vValores.ToArray())
        mLinhas = New List(Of Object())
        Do While Not oRs.EOF
            mLinhas.Add(New Object() {oRs.Fields("pclCodFolha").Value, oRs.Fields("pclDataCompetencia").Value, oRs.Fields("pclDtInicVigencia").Value,
                                      oRs.Fields("pclDtFimVigencia").Value, oRs.Fields("pclCaracFolha").Value, oRs.Fields("pclReserva").Value})
            oRs.MoveNext()
        Loop
        oRs.Close()
        mPos = -1
        LeProximo()
    End Sub

    Public Sub LeProximo()
        Dim vLinha() As Object
        mPos += 1
        If mPos >= mLinhas.Count Then
            Retorno = 1
            Exit Sub
        End If
        vLinha = mLinhas(mPos)
        CodFolha = "" & vLinha(0)
        DataCompetencia = CInt(0 & vLinha(1))
        DtInicVigencia = fBDTextoData(vLinha(2))
        DtFimVigencia = fBDTextoData(vLinha(3))
        CaracFolha = CShort(0 & vLinha(4))
        Reserva = "" & vLinha(5)
        Retorno = 0
    End Sub

End Class
