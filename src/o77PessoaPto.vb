Option Strict Off
Option Explicit On

'=========================================================
'== Colaborador no Ponto: linha de CPA_PESSOA com os dados
'== da pessoa (matrícula, nome, PIS, lotação, horário,
'== sindicato) lidos por o77CadPessoa.
'== CodPessoa 0 quer dizer pessoa não encontrada.
'=========================================================
Friend Class o77PessoaPto
    Public CodPessoa As Integer
    Public Cracha As String = ""
    Public VIP As Short
    Public TipoMarcacao As Short
    Public MarcaIntervalo As Short
    Public TipoHorario As Short
    Public CodEscala As String = ""
    Public Geolocalizacao As Short
    Public Matricula As Integer
    Public Nome As String = ""
    Public NroPIS As String = ""
    Public NroFilial As Integer
    Public CodAgrupMatriculas As String = ""
    Public CodLotacao As String = ""
    ' Lotação do departamento pessoal (a do funcionário), que escolhe as ocorrências quando TipoAbragOcor = 2.
    Public ReadOnly Property CodLotDP() As String
        Get
            Return CodLotacao
        End Get
    End Property
    Public CodSindicato As String = ""
    Public TpPes As String = ""
    Public Email As String = ""
    Public Horario As o77HorarioPessoa
End Class
