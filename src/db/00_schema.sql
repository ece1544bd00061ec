-- CtrPto schema for MariaDB (database class 3): every table and column that the program's own SQL
-- reads or writes, with types that fit the values the code writes. Loaded first, into database ctrpto.
-- Tables written with INSERT ... VALUES and no column list keep the column order of those statements.

-- People, companies and the organisation (read by the time-keeping screens and reports)
CREATE TABLE FILIAL (
  filCodEmpresa VARCHAR(10), filNroFilial INT, filNomeFilial VARCHAR(255), filHabilitado INT,
  filCEINumero VARCHAR(20), filCGCCompleto VARCHAR(20)
);
CREATE TABLE FILIAL_CALENDARIO (CodEmpresa VARCHAR(10), NroFilial INT, Dia DATETIME, TipoOcorrencia INT);
CREATE TABLE LOTACAO (lotCodEmpresa VARCHAR(10), lotCodLotacao VARCHAR(20), lotDenominacao VARCHAR(255), lotHabilitado INT);
CREATE TABLE ESTRUTURA_LOTACAO (eslLotacaoNroSeql INT, eslLotacaoDenominacao VARCHAR(255));
CREATE TABLE CENTRO_CUSTO (ccuCodEmpresa VARCHAR(10), ccuCodCentroCusto VARCHAR(20), ccuDenominacao VARCHAR(255));
CREATE TABLE MAPA_CUSTO (mapCodEmpresa VARCHAR(10), mapCodLotacao VARCHAR(20), mapCodCentroCusto VARCHAR(20));
CREATE TABLE CES_CARGO (CodEmpresa VARCHAR(10), CodCargo VARCHAR(20), Denominacao VARCHAR(255));
CREATE TABLE SINDICATO (sinCodSindicato VARCHAR(10), sinNomeSindicato VARCHAR(255), sinHabilitado INT);
CREATE TABLE TIPO_PESSOA (tppCodTipoPessoa VARCHAR(10) NOT NULL PRIMARY KEY, tppDenominacao VARCHAR(255), tppCodAgrupMatr VARCHAR(10));
CREATE TABLE TIPO_AFASTAMENTO (tafTipoAfastamento VARCHAR(10), tafDenominacao VARCHAR(255));
CREATE TABLE INDIC_ECONOMICO (iecCodIndicEconomico INT, iecDenominacao VARCHAR(255));
CREATE TABLE GRUPO (grpCodEmpresa VARCHAR(10), grpCodGrupo INT, grpDenominacao VARCHAR(255));
CREATE TABLE GRUPAMENTO (gsgCodGrupo INT, gsgCodSubGrupo INT, gsgDenomGrupamento VARCHAR(255));
CREATE TABLE GRUPAMENTO_RUBRICA (
  grrCodGrupo INT, grrCodSubGrupo INT, grrCodigoRubrica INT, grrFatorMultipl DOUBLE, grrFatorDivisao DOUBLE
);
CREATE TABLE RUBRICA (
  rubCodEmpresa VARCHAR(10), rubCodigoRubrica INT, rubDenominacao VARCHAR(255), rubHabilitada INT, rubTipo VARCHAR(10)
);
CREATE TABLE TIPOFOLHA (
  tflCodEmpresa VARCHAR(10), tflCodFolha VARCHAR(10), tflDenominFolha VARCHAR(255), tflDenominRotina VARCHAR(255),
  tflTipoFolha VARCHAR(10), tflFolhaConsolidadora INT, tflCalculaDesligados INT, tflImprLiqZero INT
);
CREATE TABLE TIPOFOLHA_APROPR (tpaCodEmpresa VARCHAR(10), tpaCodFolha VARCHAR(10), tpaCodFolhaAprop VARCHAR(10));
CREATE TABLE TIPOFOLHA_RUBRICA (CodEmpresa VARCHAR(10), CodFolha VARCHAR(10), CodRubrica INT);
CREATE TABLE PARAMCALC (pclCodEmpresa VARCHAR(10), pclCodFolha VARCHAR(10), pclDataCompetencia INT, pclReserva VARCHAR(20));
CREATE TABLE MATRICULA_EXTERNA (
  mteCodEmpresa VARCHAR(10), mteCodPessoa INT, mteNroMatrExterno VARCHAR(20), mteNomeExtenso VARCHAR(255),
  mteNroFilial INT, mteUltSituacao INT, mteCandidato INT
);
CREATE TABLE PESSOA_PESS (
  pesCodPessoa INT, pesNomeExtenso VARCHAR(255), pesTipoPessoa VARCHAR(10), pesAcessaPontoWeb INT, pesEmail VARCHAR(255)
);
CREATE TABLE PESSOA_FISICA (pfiCodPessoa INT, pfiPISNumeroDigito VARCHAR(12));
CREATE TABLE PESSOA_FUNC (
  pfuCodPessoa INT, pfuCodLotacao VARCHAR(20), pfuCodCentroCusto VARCHAR(20), pfuCodPessoaSuperv INT,
  pfuDtInicioContrato DATETIME
);
CREATE TABLE PESSOA_FIS_FUNC (
  pffCodPessoa INT, pffCodCargo VARCHAR(20), pffCodHorario VARCHAR(10), pffCodSindicato VARCHAR(10), pffValorSalario DOUBLE
);
CREATE TABLE SITUACAO_PESSOA (sitCodPessoa INT, sitCodSituacao INT, sitDataInicio DATETIME, sitDataFim DATETIME);
CREATE TABLE HIST_LOTACAO (hltCodPessoa INT, hltDataEntrada DATETIME, hltCodLotacao VARCHAR(20));
CREATE TABLE HIST_AFASTAMENTO (
  hafCodPessoa INT, hafTipoAfastamento VARCHAR(10), hafDataInicioAfast DATETIME, hafDataRetorno DATETIME,
  hafHorasAfast INT, hafMinutosAfast INT
);
CREATE TABLE CAMPO_USUARIO (cusCodPessoa INT, cusUsuNroSeql INT, cusString VARCHAR(255));
CREATE TABLE FICHAFINANC_HEADER (
  fihCodEmpresa VARCHAR(10), fihCodPessoa INT, fihDataCompet INT, fihTipoFolha VARCHAR(10),
  fihTipoFolhaSecund VARCHAR(10), fihCaracFolha VARCHAR(10), fihDtInicVigencia DATETIME, fihDtFimVigencia DATETIME,
  fihNroFilial INT, fihCodLotacao VARCHAR(20), fihCodCargo VARCHAR(20), fihCodSindicato VARCHAR(10)
);
CREATE TABLE FICHAFINANC_DETALHE (
  finCodPessoa INT, finDataCompet INT, finTipoFolha VARCHAR(10), finTipoFolhaSecund VARCHAR(10),
  finCaracFolha VARCHAR(10), finDtInicVigencia DATETIME, finCodigoRubrica INT, finValorReferencia DOUBLE
);
CREATE TABLE MOVIMENTO (movCodPessoa INT, movDataCompetencia INT, movTipoFolhaSecund VARCHAR(10), movCodRubrica INT);
CREATE TABLE RGL_HISTORICO_DISCIPLINAR (hdcCodPessoa INT, hdcCodTipo VARCHAR(10), hdcDataOcorrencia DATETIME, hdcNroDias INT);
CREATE TABLE RGL_TIPOOCORR_DISCIPLINAR (todCodTipo VARCHAR(10), todDenominacao VARCHAR(255));
CREATE TABLE RGL_HISTORICO_HORARIO (CodPessoa INT, DataAlteracao DATETIME, CodHorario VARCHAR(10), TipoHorario INT);
CREATE TABLE RGL_HISTORICO_SINDICATO (
  CodPessoa INT NOT NULL, DataAlteracao DATETIME NOT NULL, CodSindicato VARCHAR(10), PRIMARY KEY (CodPessoa, DataAlteracao)
);
CREATE TABLE EML_AVISO (emlCodPessoa INT, emlCodAviso INT, emlDataEnvio DATETIME);

-- Schedules
CREATE TABLE RGL_GRUPO_HORARIO (
  CodEmpresa VARCHAR(10), CodGrupo VARCHAR(10), Descricao VARCHAR(255), IndGrpHorPrincipal INT, Habilitado INT
);
CREATE TABLE RGL_HORARIO (
  CodEmpresa VARCHAR(10), CodHorario VARCHAR(10), CodGrupo VARCHAR(10), Descricao VARCHAR(255), Habilitado INT,
  RegRevezamento INT, ESHorDiaVariavel INT
);
CREATE TABLE RGL_HORARIO_CALENDARIO (CodEmpresa VARCHAR(10), CodGrupo VARCHAR(10), Dia DATETIME, TipoOcorrencia INT);
CREATE TABLE RGL_CALENDARIO_CORES (TipoDaCor INT, CodigoDaCor INT);
CREATE TABLE CPA_HORARIO (
  CodEmpHorario VARCHAR(10), CodHorario VARCHAR(10), CodigoCJEF INT, TipoCiclo INT, Ciclo INT,
  CodPessoa INT, DataMarcada DATETIME
);
CREATE TABLE CPA_HORARIO_JORNADA (
  CodEmpHorario VARCHAR(10), CodHorario VARCHAR(10), Ciclo INT, DiaSemana INT,
  Turno1Inicio INT, Turno1Fim INT, Turno2Inicio INT, Turno2Fim INT, Folga INT, DispensaCalendario INT
);
CREATE TABLE CPA_DIA_PONTE (CodPessoa INT, Inicio DATETIME, Fim DATETIME);
CREATE TABLE CPA_ESCALA (CodEmpresa VARCHAR(10), Competencia INT, CodEscala VARCHAR(10), Descricao VARCHAR(255));
CREATE TABLE CPA_ESCALA_PADRAO (
  CodEmpresa VARCHAR(10), CodEscala VARCHAR(10), Competencia INT, Data DATETIME, CodHorario VARCHAR(10)
);
CREATE TABLE CPA_ESCALA_DETALHE (
  CodEmpresa VARCHAR(10), Competencia INT, CodLotacao VARCHAR(20), CodHorario VARCHAR(10), Cracha VARCHAR(20),
  DataEscalada DATETIME, Cumprida INT
);
CREATE TABLE ADO_INT_TURNO_TRABALHO (
  INT_ST_OPERACAO VARCHAR(1), INT_DT_OPERACAO DATETIME, INT_DT_PROCESSAMENTO DATETIME,
  TUR_DT_INICIO_PERIODO_1 DATETIME, TUR_DT_FIM_PERIODO_1 DATETIME, TUR_DT_INICIO_PERIODO_2 DATETIME,
  TUR_DT_FIM_PERIODO_2 DATETIME, TUR_ST_ALTERNATIVO VARCHAR(10)
);

-- Time keeping
CREATE TABLE CPA_COMPETENCIA (CodEmpresa VARCHAR(10), Competencia INT, Sit INT);
CREATE TABLE CPA_PARAMETRO (Codigo INT, Valor VARCHAR(255));
CREATE TABLE CPA_PARAMETRO_SIND (Codigo INT, Sindicato VARCHAR(10), Valor DOUBLE);
CREATE TABLE CPA_LOTACAO (CodEmpLotac VARCHAR(10), CodLotacao VARCHAR(20), DePara VARCHAR(20));
CREATE TABLE CPA_DISPOSITIVO (
  Codigo SMALLINT NOT NULL PRIMARY KEY, NroFabricacaoREP VARCHAR(20), CodFabricante SMALLINT, CodLotacao VARCHAR(20)
);
CREATE TABLE CPA_PESSOA (
  CodPessoa INT NOT NULL PRIMARY KEY, Cracha VARCHAR(20), CodEscala VARCHAR(20), VIP SMALLINT DEFAULT 0,
  Geolocalizacao SMALLINT DEFAULT 0, TipoHorario SMALLINT DEFAULT 0
);
CREATE TABLE CPA_OCORRENCIA (
  Codigo INT, Sindicato VARCHAR(10), TpPessoa VARCHAR(10), Descricao VARCHAR(255), Opcional INT, Duracao INT,
  CodRubrica INT, CausaExcecao INT, VisNoPortal INT, Habilitado INT
);
CREATE TABLE CPA_OCORRENCIA_TMP (
  NroEstacao INT, Codigo INT, Sindicato VARCHAR(10), TpPessoa VARCHAR(10), Descricao VARCHAR(255), Duracao INT,
  Opcional INT, CodRubrica INT, CausaExcecao INT
);
CREATE TABLE CPA_OCORRENCIA_BH (
  Sindicato VARCHAR(10), CodigoOcor INT, Pagamento VARCHAR(255), Desconto VARCHAR(255), Compensacao VARCHAR(255), Quantidade DOUBLE, Natureza INT
);
CREATE TABLE CPA_OCORRENCIA_DSR (CodigoOcor INT, Quantidade DOUBLE, Proporcional INT);
CREATE TABLE CPA_OCORRENCIA_EMAIL (CodigoOcor INT, SindicatoOcor VARCHAR(10), TpPessoaOcor VARCHAR(10), Quantidade DOUBLE);
CREATE TABLE CPA_IMAGEM_PONTO (
  CodPessoa INT, Competencia INT, Indice INT, Processado INT, DataMarcada DATETIME, CodHorario VARCHAR(10),
  T1Entrada VARCHAR(10), T1Saida VARCHAR(10), T2Entrada VARCHAR(10), T2Saida VARCHAR(10),
  TEEntrada VARCHAR(10), TESaida VARCHAR(10), T4Entrada VARCHAR(10), T4Saida VARCHAR(10),
  T5Entrada VARCHAR(10), T5Saida VARCHAR(10), T6Entrada VARCHAR(10), T6Saida VARCHAR(10),
  Controle VARCHAR(50), Ciclo INT, CodLotacao VARCHAR(20), CodEmpLotac VARCHAR(10), Cracha VARCHAR(20),
  Feriado INT, Sindicato VARCHAR(10), Editada INT,
  KEY (CodPessoa, Competencia, Indice)
);
CREATE TABLE WEB_CPA_IMAGEM_PONTO (
  CodPessoa INT, Competencia INT, Indice INT,
  T1Entrada VARCHAR(10), T1Saida VARCHAR(10), T2Entrada VARCHAR(10), T2Saida VARCHAR(10),
  TEEntrada VARCHAR(10), TESaida VARCHAR(10), T4Entrada VARCHAR(10), T4Saida VARCHAR(10),
  T5Entrada VARCHAR(10), T5Saida VARCHAR(10), T6Entrada VARCHAR(10), T6Saida VARCHAR(10)
);
CREATE TABLE CPA_OCORRENCIA_PONTO (
  CodPessoa INT, Competencia INT, Indice INT, CodOcorrencia INT, ValorOcorrencia DOUBLE, ValorAbonado DOUBLE,
  Justificativa VARCHAR(255), Sindicato VARCHAR(10), TpPessoa VARCHAR(10),
  KEY (CodPessoa, Competencia, Indice)
);
CREATE TABLE WEB_CPA_JUST (Competencia INT, NroPIS VARCHAR(12), DataMarcacao DATETIME, CodOcorrencia INT, Justificativa VARCHAR(255));
CREATE TABLE CPA_PROC_PENDENTE (Competencia INT, CodPessoa INT, Indice INT, DiaPendente DATETIME, Origem INT);
CREATE TABLE CPA_MOVIMENTO_APURADO (
  CodPessoa INT, Competencia INT, CodRubrica INT, CodLotacao VARCHAR(20), Referencia DOUBLE, Valor DOUBLE
);
CREATE TABLE CPA_MIRA (CodPessoa INT, Data DATETIME);
CREATE TABLE CPA_AUDITA_ABONO (
  caaCodEmpresa VARCHAR(10), caaCodLotacao VARCHAR(20), caaFilial VARCHAR(50), caaCodPessoa INT,
  caaMatriculaAbonado VARCHAR(20), caaNomeAbonado VARCHAR(255), caaCompetencia INT, caaDataAbonada DATETIME,
  caaCodOcorrOrig INT, caaCodSindOcorrOrig VARCHAR(10), caaDescOcorrOrig VARCHAR(255), caaCodOcorrDest INT,
  caaDescOcorrDest VARCHAR(255), caaValorHora DOUBLE, caaValorHoraTexto VARCHAR(10), caaCodUser VARCHAR(30),
  caaDataOper DATETIME, caaHoraOper VARCHAR(10)
);
CREATE TABLE CPA_SALVA_FILTROS (csfNomeTela VARCHAR(50), csfCodConsulta INT, csfNomeConsulta VARCHAR(255));

-- Punch-clock files: AFD (record types 1 to 5 and 9), AFDT and ACJEF
CREATE TABLE CPA_AFD_TR1 (
  Competencia INT, TipoEmpregador INT, NroCadRF VARCHAR(14), NroCEI VARCHAR(12), RazaoSocial VARCHAR(150),
  NroFabricaREP VARCHAR(17), DataInicial DATETIME, DataFinal DATETIME, DataGeracao DATETIME, HoraGeracao VARCHAR(4),
  Sequencia INT
);
CREATE TABLE CPA_AFD_TR2 (
  Competencia INT, Sequencia INT, DataGravacao DATETIME, HoraGravacao VARCHAR(4), TipoEmpregador INT,
  NroCadRF VARCHAR(14), NroCEI VARCHAR(12), RazaoSocial VARCHAR(150), LocalPrestacao VARCHAR(100)
);
CREATE TABLE CPA_AFD_TR3 (
  Competencia INT, NroPIS VARCHAR(12), DataMarcacao DATETIME, HoraMarcacao VARCHAR(5), Desconsidera INT,
  NroFabricaREP VARCHAR(17), PontoWEB INT, CodPessoa INT,
  KEY (Competencia, NroPIS)
);
CREATE TABLE WEB_CPA_AFD_TR3 (
  Competencia INT, NroPIS VARCHAR(12), DataMarcacao DATETIME, HoraMarcacao VARCHAR(5), Desconsidera INT,
  NroFabricaREP VARCHAR(17), PontoWEB INT, Situacao INT, TipoOperacao INT, PendenteAprovGestor INT
);
CREATE TABLE CPA_AFD_TR4 (
  Competencia INT, Sequencia INT, DataAntesAjuste DATETIME, HoraAntesAjuste VARCHAR(4),
  DataAjustada DATETIME, HoraAjustada VARCHAR(4)
);
CREATE TABLE CPA_AFD_TR5 (
  Competencia INT, Sequencia INT, DataGravacao DATETIME, HoraGravacao VARCHAR(4), TipoOperacao VARCHAR(1),
  NroPIS VARCHAR(12), NomeEmpregado VARCHAR(52)
);
CREATE TABLE CPA_AFD_TR9 (
  Competencia INT, Sequencia INT, QuantRegTipo2 INT, QuantRegTipo3 INT, QuantRegTipo4 INT, QuantRegTipo5 INT
);
CREATE TABLE CPA_AFDT_TR2 (
  Competencia INT, DataMarcacao DATETIME, HoraMarcacao VARCHAR(5), NroPIS VARCHAR(12), NroFabREP VARCHAR(17),
  TipoMarcacao VARCHAR(1), NroSeqEmpregado INT, TipoOperacao VARCHAR(1), Motivo VARCHAR(100), CodHorCJEF INT
);
CREATE TABLE CPA_AFDT_MOTIVO (Codigo INT PRIMARY KEY, Descricao VARCHAR(100));
CREATE TABLE CPA_ACJEF_TR2 (
  Competencia INT, CodHorario INT, Entrada VARCHAR(4), IntervaloInicio VARCHAR(4), IntervaloFim VARCHAR(4), Saida VARCHAR(4)
);
CREATE TABLE CPA_ACJEF_TR3 (
  Competencia INT, NroPIS VARCHAR(12), DataInicioJornada DATETIME, HoraEntrada VARCHAR(4), CodHorario INT,
  HorasDiurnas VARCHAR(4), HorasNoturnas VARCHAR(4), HorasFaltaAtrazos VARCHAR(4),
  HorasExtrasI VARCHAR(4), HorasExtrasIPerc VARCHAR(4), HorasExtrasIModo VARCHAR(1),
  HorasExtrasII VARCHAR(4), HorasExtrasIIPerc VARCHAR(4), HorasExtrasIIModo VARCHAR(1),
  HorasExtrasIII VARCHAR(4), HorasExtrasIIIPerc VARCHAR(4), HorasExtrasIIIModo VARCHAR(1),
  HorasExtrasIV VARCHAR(4), HorasExtrasIVPerc VARCHAR(4), HorasExtrasIVModo VARCHAR(1),
  SaldoHorasCompensar VARCHAR(4), SinalCompensacao INT
);

-- Report work tables, one set of rows per workstation (NroEstacao)
CREATE TABLE CPA_TEMP (NroEstacao INT, CodPessoa INT, Competencia INT, Indice INT);
CREATE TABLE CPA_REL_MARC (NroEstacao INT, CodPessoa INT, Competencia INT, Indice INT);
CREATE TABLE CPA_REL_AUS (NroEstacao INT, CodPessoa INT, Competencia INT, Indice INT);
CREATE TABLE CPA_REL_FICHAFREQ (
  NroEstacao INT, CodPessoa INT, Competencia INT, Indice INT, Data DATETIME, CodOcorrencia INT,
  CorR INT, CorG INT, CorB INT
);
CREATE TABLE CPA_REL_JORNADA (
  NroEstacao INT, CodPessoa INT, Competencia INT, Indice INT, Data DATETIME,
  HoraInicio VARCHAR(10), HoraPonto VARCHAR(10), Excesso VARCHAR(10), Jornada VARCHAR(10), Aux1 VARCHAR(50)
);
CREATE TABLE CPA_REL_JORNADA_TRAB (NroEstacao INT, CodPessoa INT, Competencia INT, Indice INT, Data DATETIME, Trab VARCHAR(10));
CREATE TABLE CPA_REL_ESCALA_DET (
  NroEstacao INT, CodEmpresa VARCHAR(10), Competencia INT, CodPessoa INT, Data DATETIME, Cracha VARCHAR(20),
  CodHorario VARCHAR(10)
);
CREATE TABLE CPA_REL_PONTO (
  Competencia INT, DataMarcacao DATETIME, CodPessoa INT, Indice INT, NroPis VARCHAR(12),
  Jornada_E01 VARCHAR(10), Jornada_S01 VARCHAR(10), Jornada_E02 VARCHAR(10), Jornada_S02 VARCHAR(10),
  Marcacao_E01 VARCHAR(10), Marcacao_S01 VARCHAR(10), Marcacao_E02 VARCHAR(10), Marcacao_S02 VARCHAR(10),
  Marcacao_E03 VARCHAR(10), Marcacao_S03 VARCHAR(10), CodigoCJEF INT, Ocorrencia VARCHAR(255), Motivo VARCHAR(255)
);
CREATE TABLE CPA_BANCO_HORAS (
  NroEstacao INT, CodPessoa INT, Competencia INT, SaldoNeg DOUBLE, SaldoPos DOUBLE, PagoNeg DOUBLE, PagoPos DOUBLE,
  AtualNeg DOUBLE, AtualPos DOUBLE, HCSaldoNeg DOUBLE, HCSaldoPos DOUBLE, HCPagoNeg DOUBLE, HCPagoPos DOUBLE,
  HCAtualNeg DOUBLE, HCAtualPos DOUBLE
);
CREATE TABLE CPA_VALORIZACAO_HORAS (
  NroEstacao INT, CodPessoa INT, DataMarcada DATETIME, Origem INT, HorasOrig DOUBLE, BancoPOS DOUBLE, BancoNEG DOUBLE,
  Pagamento DOUBLE, Desconto DOUBLE, Observacao VARCHAR(255), ValorCent DOUBLE, BancoPOSCent DOUBLE,
  BancoNEGCent DOUBLE, PagamentoCent DOUBLE, DescontoCent DOUBLE
);
CREATE TABLE CPA_VALORIZACAO_HORAS_COMP (
  NroEstacao INT, CodPessoa INT, Origem INT, Compensacao DOUBLE, CompensacaoCent DOUBLE, Observacao VARCHAR(255)
);
CREATE TABLE CPA_VALORIZACAO_HORAS_SALDO (
  NroEstacao INT, CodPessoa INT, Origem INT, Saldo DOUBLE, SaldoIni DOUBLE, SaldoFim DOUBLE
);

-- Layouts of the clocks whose files are not AFD, and their fields
CREATE TABLE CPA_LAYOUT (CodLayout SMALLINT NOT NULL PRIMARY KEY, NomeEquipamento VARCHAR(60));
CREATE TABLE CPA_LAYOUT_DETALHE (
  CodLayout SMALLINT NOT NULL, NroCampo SMALLINT NOT NULL, Descricao VARCHAR(60), PosicaoInicial SMALLINT,
  NroPosicoes SMALLINT, Significado SMALLINT, PRIMARY KEY (CodLayout, NroCampo)
);
