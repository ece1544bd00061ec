' Shared structures (TD_*) and program enums (crEnum*) that the screens and the processing classes
' use and no file of the program holds. Fields and values as their users read them.
Option Strict Off
Option Explicit On

'Privilégio de cada tela (string de privilégios, um caractere por privilégio)
Public Structure TD_Privilegio
    Public CadColab As String
    Public CadGrupoHorario As String
    Public CadHorario As String
    Public CadJornada As String
    Public CadCracha As String
    Public CadLocais As String
    Public CadFabricantes As String
    Public CadDispositivos As String
    Public CadOcorrPonto As String
    Public CadAFDTMotivo As String
    Public CadDiaPonte As String
    Public IMPARQAFD As String
    Public LSTMRCIMP As String
    Public PROCESSAM As String
    Public LISTAOCORR As String
    Public LISTAAPURA As String
    Public EXPFOLHA As String
    Public BancoHoras As String
    Public CPONTO As String
    Public Parametros As String
    Public TurmaEscala As String
    Public EscServTurma As String
    Public EscServ As String
    Public HISTHORAR As String
    Public ABONOCOLET As String
    Public Competencia As String
    Public ALTCOLHOR As String
    Public MARCPENDTE As String
    Public GERACRACHA As String
    Public ATRBCRACHA As String
    Public IMPCRACHA As String
    Public GERARQAFDT As String
    Public GERAACJEF As String
    Public GERAHISHOR As String
    Public CONVNAOREP As String
    Public GRPHORAR As String
    Public RELOCOR As String
    Public RELIMGCP As String
    Public RELBCOHORA As String
    Public RELAUSEN As String
    Public RELJORN As String
    Public RELAUDIT As String
End Structure

'Recurso do sistema (código do recurso e seus privilégios)
Public Structure TD_Recurso
    Public CodRecurso As String
    Public Privilegio As String
End Structure

'Dia do calendário de um grupo de horário
Public Structure TD_Calendario
    Public CodGrupo As String
    Public Dia As Object
    Public TipoOcor As Short
End Structure

'Jornada de um dia do horário (minutos desde 00:00)
Public Structure TD_JornadaDia
    Public CodHorario As String
    Public Ciclo As Short
    Public DiaSemana As Short
    Public T1Inicio As Integer
    Public T1Fim As Integer
    Public T2Inicio As Integer
    Public T2Fim As Integer
    Public Folga As Short
    Public DispensaCalendario As Short
End Structure

'Ocorrência do cartão de ponto, indexada pelo código da ocorrência
Public Structure TD_PtoCartao
    Public CodRubrica As Integer
    Public Duracao As Integer
    Public Acumula As Short
    Public Opcional As Object
    Public GeraExcecao As Object
    Public Tempo As Integer
End Structure

'Marcações de um dia: horários em minutos e o controle de cada posição
'(0 não marcada, 1 marcada, 2 incluída/editada)
Public Structure TD_PtoMarcacao
    Public T1Entrada As Integer
    Public T1Saida As Integer
    Public T2Entrada As Integer
    Public T2Saida As Integer
    Public TEEntrada As Integer
    Public TESaida As Integer
    Public T4Entrada As Integer
    Public T4Saida As Integer
    Public T5Entrada As Integer
    Public T5Saida As Integer
    Public T6Entrada As Integer
    Public T6Saida As Integer
    Public Sequencia As Short
    Public Faltas As Integer
    Private mCtrl() As Short

    Public Property Ctrl(ByVal Index As Integer) As Short
        Get
            If mCtrl Is Nothing OrElse Index > UBound(mCtrl) Then Return 0
            Return mCtrl(Index)
        End Get
        Set(ByVal Value As Short)
            If mCtrl Is Nothing Then ReDim mCtrl(11)
            If Index > UBound(mCtrl) Then ReDim Preserve mCtrl(Index)
            mCtrl(Index) = Value
        End Set
    End Property
End Structure

'Dia do período de apuração
Public Structure TD_PtoDiasPeriodo
    Public Data As String
    Public WDay As Short
    Public Ciclo As Short
    Public Cont As Short
    Public CodHorario As String
    Public CHJornada As Short
    Public E1 As Integer
    Public S1 As Integer
    Public E2 As Integer
    Public S2 As Integer
    Public Cruzada As Boolean
    Public DiaPonte As Boolean
    Public CodLotacao As String
    Public TipoHorario As Short
    Public Util As Boolean
    Public Feriado As Short
    Public Compensado As Boolean
    Public CodCJEF As Integer
    Public NroRep As String
    Public HHsPtr As Short
    Public Trabalhado As Boolean
    Public Marcacao As TD_PtoMarcacao
    Public Sindicato As String
    Public Escalado As Boolean
    Public Continuacao As Boolean
    Public DispCalendario As Short
    Public Processado As Short
    Public MarcouAntes As Boolean
    Public HistDisciplinar As Boolean
End Structure

'Histórico de horários/escalas do cartão de ponto
Public Structure TD_PtoJHistorico
    Public Data As String
    Public Usado As Boolean
    Public Codigo As String
    Public Descricao As String
End Structure

'Campo do layout de importação de marcações
Public Structure TD_PtoLayout
    Public Significado As Short
    Public PosInicial As Short
    Public NroPosicoes As Short
End Structure

'Ocorrência para a chave Ocorrência/Sindicato/Tipo de pessoa ("$[...]")
Public Structure TD_PtoOcor
    Public Ocor As String
    Public Sind As String
    Public TpPes As String
End Structure

'Parâmetro do ponto: nome, descrição e valor padrão
Public Structure TD_PtoParam
    Public Nome As String
    Public Descricao As String
    Public ValorPadrao As String
End Structure

'Período de apuração (parte no primeiro mês e parte no segundo)
Public Structure TD_PtoPeriodo
    Public P1DiaI As Short
    Public P1DiaF As Short
    Public P1Mes As Short
    Public P1Ano As Short
    Public P1NDias As Short
    Public P2DiaI As Short
    Public P2DiaF As Short
    Public P2Mes As Short
    Public P2Ano As Short
    Public P2NDias As Short
    Public UBound As Short
End Structure

'Registro da pessoa em processamento
Public Structure TD_PtoRegistro
    Public IUP As Integer
    Public Matricula As Integer
    Public Competencia As Integer
    Public IndInicio As Short
    Public IndFim As Short
    Public IdentificaPosicao As Boolean
    Public CodHorario As String
    Public PIS As String
    Public CodEmpresa As String
    Public DataAdmin As String
    Public Sindicato As String
    Public TpPes As String
    Public Cracha As String
    Public TipoHorario As Short
    Public TipoMarcacao As Short
    Public MarcaIntervalo As Boolean
    Public QHMensal As Single
    Public RegraOIT As Object
    Public CodLotacao As String
End Structure

'Linha do relatório de escala
Public Structure TD_RelatEscala
    Public Data As String
    Public CodHorario As String
End Structure

'Faixa de uma marcação na linha do tempo (minutos); classe, para que Tln(x).Marcacao(i).Inicio = v grave
Public Class TD_TlFaixa
    Public Inicio As Integer
    Public Fim As Integer
End Class

'Linha do tempo de um dia: faixas de aceitação de cada marcação
Public Structure TD_TimeLine
    Public Indice As Short
    Private mMarcacao() As TD_TlFaixa

    Public Property Marcacao(ByVal Index As Integer) As TD_TlFaixa
        Get
            If mMarcacao Is Nothing Then ReDim mMarcacao(3)
            If Index > UBound(mMarcacao) Then ReDim Preserve mMarcacao(Index)
            If mMarcacao(Index) Is Nothing Then mMarcacao(Index) = New TD_TlFaixa
            Return mMarcacao(Index)
        End Get
        Set(ByVal Value As TD_TlFaixa)
            If mMarcacao Is Nothing Then ReDim mMarcacao(3)
            If Index > UBound(mMarcacao) Then ReDim Preserve mMarcacao(Index)
            mMarcacao(Index) = Value
        End Set
    End Property
End Structure

'Jornada do dia na linha do tempo (minutos contados desde o primeiro dia)
Public Structure TD_TlDpp
    Public E1 As Integer
    Public S1 As Integer
    Public E2 As Integer
    Public S2 As Integer
End Structure

'Valorização de horas por sindicato
Public Structure TD_ValorizaHoras
    Public Sind As String
    Public Pagamento As Object
    Public Desconto As Object
    Public Compensacao As Object
End Structure

'Percentual de valorização por pessoa
Public Structure TD_ValorizaHorasPessoa
    Public CodPes As Integer
    Public Percent As Short
End Structure

'Folha selecionada na grade de folhas (grCot)
Public Structure TFolha
    Public CodEmpresa As String
    Public TipoFolhaSecund As String
    Public DtInicVigencia As String
    Public DtFimVigencia As String
    Public TipoFolha As Short
    Public CaracFolha As Short
End Structure

'Classes de banco (mesmos valores de HSIS.BDClasse)
Public Enum TPBanco As Short
    rdAccess = 0
    rdOracle = 1
    rdSQLServer7 = 2
    rdSQLServer2000 = 2
    rdSQLServer2005 = 2
End Enum

Public Enum crEnumBD As Short
    crOracle9 = 1
    crOracle12 = 1
End Enum

Public Enum crEnumTipoBanco As Short
    crSemBanco = -1
End Enum

'Tipo do dia no calendário do grupo (RGL_HORARIO_CALENDARIO.TipoOcorrencia: 1 DSR, 2 feriado, 3 folga)
Public Enum crEnumTipoDia As Short
    crDiaFolga = 3
End Enum

Public Enum crEnumTipoDiaPonto As Short
    crDiaNormal = 0
    crDiaExtra = 1
    crDiaCompensado = 2
End Enum

Public Enum crEnumPtoCompensacao As Short
    crHorasAMenor = 0
    crHorasAMaior = 1
End Enum

Public Enum crEnumModoGravacaoMovim As Short
    crSubstitui = 0
    crSoma = 1
    crSubtrai = 2
End Enum

'Significado dos campos do layout de importação (valores da tela de layout)
Public Enum crEnumLayOutSignificado As Short
    crSemSignificado = 0
    crCodigoEquipamento = 1
    crNumeroCracha = 2
    crNumeroMatricula = 3
    crNumeroPIS = 4
    crDataMarcacao = 7
    crHoraMarcacao = 8
    crDataMarcacaoFormatada = 9
    crHoraMarcacaoFormatada = 10
End Enum

'Controle de cada posição de marcação (TD_PtoMarcacao.Ctrl)
Public Enum crEnumControleMarcacao As Short
    crNaoFoiMarcado = 0
    crMarcada = 1
    crEditada = 2
    crInterPreAssinalado = 3
End Enum

'Tipo de marcação da pessoa (o77PessoaPto.TipoMarcacao)
Public Enum TIPOMARCACOES As Short
    Fixa = 0
End Enum

Public Enum enumTipoHorario As Short
    TipoNormal = 0
    TipoEscala = 1
End Enum

'Ocorrências gravadas pela apuração (código em CPA_OCORRENCIA_PONTO: 8 extra 60%, 12 extra noturna,
'34 dias de falta, 26 ponte, 36/39 e 42/45 trabalho em folga feriado/compensado dia/noite)
Public Enum crEnumOcorrenciaPonto As Short
    crHorasAtraso = 2
    crHorasExtrasTipoI = 8
    crHorasExtrasTipoII = 9
    crHorasDSRPerdidas = 10
    crHorasDSRPerdidasFeriado = 11
    crHorasExtrasNoturnaTipoI = 12
    crHorasExtrasNoturnaTipoII = 13
    crHorasDiaPonteDevidas = 25
    crHorasPagasDiaPonte = 26
    crHorasInterjornada = 30
    crNroDiasFalta = 34
    crTrabalhoFolgaFeriadoDia = 36
    crTrabalhoFolgaFeriadoDiaTipoII = 37
    crTrabalhoFolgaFeriadoNoite = 39
    crTrabalhoFolgaFeriadoNoiteTipoII = 40
    crTrabalhoFolgaCompensadoDia = 42
    crTrabalhoFolgaCompensadoDiaTipoII = 43
    crTrabalhoFolgaCompensadoNoite = 45
    crTrabalhoFolgaCompensadoNoiteTipoII = 46
End Enum

' How o77CpaSalvaFiltros.Salva writes a row: 1 inserts it, 2 updates it.
Public Enum crEnumBancoAcao As Short
    chBDInsert = 1
    chBDUpdate = 2
End Enum

' The user's restriction as CRSegMgr.CR_Restricao gives it: 0 is no restriction.
Public Enum crEnumSegRestricao As Short
    cr78RestricaoNenhuma = 0
End Enum
