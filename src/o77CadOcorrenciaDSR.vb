Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso à tabela CPA_OCORRENCIA_DSR: as
'== ocorrências que contam para o DSR de cada sindicato.
'=========================================================
Friend Class o77CadOcorrenciaDSR

    Private Const ctObj As String = "o77CadOcorrenciaDSR:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    Private mOcorrencias As Collection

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

    ' Nothing quando o sindicato não tem ocorrência.
    Public ReadOnly Property Ocorrencias() As Collection
        Get
            Return mOcorrencias
        End Get
    End Property

    ''' <summary>
    ''' This is the only database method of the class, and it reads CPA_OCORRENCIA_DSR without
    ''' writing to it.
    ''' </summary>
    Public Sub Carrega(ByVal pSindicato As String)
        Dim oRs As ADODB.Recordset
        Dim oOcor As o77OcorrenciaDSR

        ' The checks are written inline with the same codes as sChecaConexao elsewhere: 1002
        ' without a connection, 1020 while BDClasse still holds -1.
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & "Carrega", Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & "Carrega", Nothing, ctErr)
        ' The collection is reset before reading and created only at the first row. A sindicato
        ' with no rows therefore leaves Ocorrencias Nothing instead of showing an earlier
        ' sindicato's list.
        mOcorrencias = Nothing
        ' "" & pSindicato sends an empty string when the argument is Nothing. Rows come sorted by
        ' occurrence code, then by its sindicato and person type.
        oRs = fBDAbre(mCnx, "SELECT CodigoOcor, SindicatoOcor, TpPessoaOcor, Quantidade, Proporcional FROM CPA_OCORRENCIA_DSR" &
                      " WHERE Sindicato = ? ORDER BY CodigoOcor, SindicatoOcor, TpPessoaOcor", "" & pSindicato)
        Do While Not oRs.EOF
            If mOcorrencias Is Nothing Then mOcorrencias = New Collection
            oOcor = New o77OcorrenciaDSR
            With oOcor
                ' The "0" prefix makes Null columns load as 0, so CodigoOcor, Quantidade and
                ' Proporcional do not fail on Null, and a stored 4 reads as "04", which is 4.
                .Codigo = CShort(0 & oRs.Fields("CodigoOcor").Value)
                ' A ocorrência geral (sindicato XXX, tipo XX) aparece em branco na tela.
                .SindicatoOcor = Replace("" & oRs.Fields("SindicatoOcor").Value, "XXX", "")
                .TpPessoa = Replace("" & oRs.Fields("TpPessoaOcor").Value, "XX", "")
                .Quantidade = CDbl(0 & oRs.Fields("Quantidade").Value)
                .Proporcional = CShort(0 & oRs.Fields("Proporcional").Value)
            End With
            mOcorrencias.Add(oOcor)
            oRs.MoveNext()
        Loop
        oRs.Close()
    End Sub

End Class
