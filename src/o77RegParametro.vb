Option Strict Off
Option Explicit On

'=========================================================
'== Parâmetros do ponto da empresa (L_LIB.oRegParam), que
'== L_LIB.CR_f77GetParamPonto monta de CPA_PARAMETRO e
'== CR_f77GetParamPontoSind sobrepõe com os do sindicato.
'== Um parâmetro sem linha fica com o valor inicial daqui.
'=========================================================
Friend Class o77RegParametro
    ''' <summary>
    ''' With Option Strict Off, any value stored in one of these Short fields is converted at run
    ''' time. 2.5 becomes 2 and 3.5 becomes 4, because rounding goes to the even number. Text that
    ''' is not a number throws InvalidCastException. Anything outside -32768 to 32767 throws
    ''' OverflowException.
    ''' </summary>
    Public AtrasoMaximo As Short
    Public CrachaNumDigitos As Short
    Public CrachaUsaDV As Short
    ''' <summary>
    ''' No range is enforced on any field here. A value such as 0, -1 or 40 is stored as given, so
    ''' any check belongs to the code that fills or reads the field.
    ''' </summary>
    Public DiaFechamPonto As Short
    Public RubricaContFaltas As Short
    Public GeraPerdaDSR As Short
    Public FormasPerdaDSR As Short
    Public EntradaAntecipadaMáxima As Short
    Public SaídaAntecipadaMáxima As Short
    Public SaídaPostergadaMáxima As Short
    ''' <summary>
    ''' String fields start as "" rather than Nothing, so on a fresh instance .Trim, .Length and the
    ''' like can be called without a NullReferenceException.
    ''' </summary>
    Public DiretorioAtualizacao As String = ""
    Public TempoAtualizacao As Short
    Public UsaServidorAtualizacao As Short
    Public UsaIdentFolgaEferiado As Short
    Public UsaIdentIntervaloNusu As Short
    Public ESCALAHorasNormalExtra As Short
    Public UsaContadorDiasDSRFolga As Short
    Public PrazoEdMarcacoes As Short
    Public TipoAbragOcor As Short
    Public DescontaInterv As Short
    Public HorasMinDesc As Short
    Public HorasAdescontar As Short
    Public UsaRateio As Short
    Public UsaGpsPWEB As Short
    Public PrazoEdMarcacoesFim As Short
    Public UsaIdentIntervaloNusuFlex As Short
    Public GrupodeRubricasEspelhoPto As Short
    Public Owner As String = ""
    Public DiretorioConex As String = ""
    Public HoraNotInicio As Short
    Public HoraNotFim As Short
    Public UsaHorNotExtendida As Short
    ''' <summary>
    ''' The seven BcoHoras fields are text, not Short, so a value such as "007" keeps its leading
    ''' zeros where a Short would hold 7.
    ''' </summary>
    Public BcoHorasFolha As String = ""
    Public BcoHorasSaldoNeg As String = ""
    Public BcoHorasSaldoPos As String = ""
    Public BcoHorasAtualNeg As String = ""
    Public BcoHorasAtualPos As String = ""
    Public BcoHorasPagoNeg As String = ""
    Public BcoHorasPagoPos As String = ""
    Public ExcluiOcor34 As Short
    Public UsaToleranciaFlexivel As Short
    Public ToleranciaFlexAtraso As Short
    Public ToleranciaFlexExtra As Short
    Public UsaToleranciaDiaria As Short
    Public ToleranciaDiaria As Short
    Public JustificativaPadrao As Short
    Public UsaToleranciaDiariaTotal As Short
    Public DependeAprovacaoPWEB As Short
    Public DependeAprovacaoPortal As Short
    ''' <summary>
    ''' Like the BcoHoras fields, the six HorasComp fields hold text and start as "" when nothing is
    ''' loaded into them.
    ''' </summary>
    Public HorasCompAtualNeg As String = ""
    Public HorasCompAtualPos As String = ""
    Public HorasCompPagoNeg As String = ""
    Public HorasCompPagoPos As String = ""
    Public HorasCompSaldoNeg As String = ""
    Public HorasCompSaldoPos As String = ""
    Public GeraInterjornada As Short
    Public IntervaloNotFixo As Short
    Public JustificativaAutomatica As Short
    Public ToleranciaMudaFlexFixo As Short
    Public TipoInterPreAssinalado As Short
    Public SeparaIntervaloNusu As Short
    Public UsaLimiteCHDiaria As Short
    Public HorasLimiteCHDiaria As Short
    Public FaltasDetalhadasMov As Short
    Public GeraAdicNotEstFlex As Short
    Public GrupoRubricaBH As Short
    Public UsaQuadroBHComp As Short
    Public PermiteProcFuturo As Short
    Public GeraInterjornadaEscala As Short
    Public EnviaEmail As Short
    Public SubordEditaMarcacao As Short
    Public ReposicionaMarcIncompletas As Short
    Public LimiteMinAdcNoturno As Short
    Public CompensaIntervalo As Short
    Public IntervaloEntreMarcas As Short
    Public UsaIdentIntervaloExtrapolado As Short
End Class
