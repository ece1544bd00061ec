-- CtrPto schema, part 2 (schedules, rosters, calendars, bridge days): the tables and columns the
-- schedule classes (o76Horario*, o77*Horario*, o77*Escala*, o77*IniCiclo, o77*DiaPonte) read and
-- write. Times and loads are minutes from midnight unless named otherwise; codes as 00_schema.sql.
-- Tables other files may hold get each column again with ADD COLUMN IF NOT EXISTS.

CREATE TABLE IF NOT EXISTS RGL_GRUPO_HORARIO (
  CodEmpresa VARCHAR(10) NOT NULL, CodGrupo VARCHAR(10) NOT NULL, Descricao VARCHAR(255),
  IndGrpHorPrincipal INT, Habilitado INT, CodGrpHorPrincipal VARCHAR(10), CHDiaria DOUBLE,
  PRIMARY KEY (CodEmpresa, CodGrupo)
);
ALTER TABLE RGL_GRUPO_HORARIO ADD COLUMN IF NOT EXISTS Descricao VARCHAR(255),
  ADD COLUMN IF NOT EXISTS Habilitado INT, ADD COLUMN IF NOT EXISTS CodGrpHorPrincipal VARCHAR(10),
  ADD COLUMN IF NOT EXISTS CHDiaria DOUBLE;

CREATE TABLE IF NOT EXISTS RGL_HORARIO (
  CodEmpresa VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL, CodGrupo VARCHAR(10), Descricao VARCHAR(255),
  Habilitado INT, PRIMARY KEY (CodEmpresa, CodHorario)
);
ALTER TABLE RGL_HORARIO ADD COLUMN IF NOT EXISTS CodGrupo VARCHAR(10), ADD COLUMN IF NOT EXISTS Descricao VARCHAR(255),
  ADD COLUMN IF NOT EXISTS Habilitado INT;

-- Shifts as hhmm numbers; ESTipoIntervalo? 0 none, 1 fixed (ESTpIntervFx?Ini..Fim), 2 variable (ESdurInterv?).
CREATE TABLE IF NOT EXISTS RGL_HORARIO_DIA (
  CodEmpresa VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL, DiaSemana INT NOT NULL,
  HoraInicioTurno1 INT, HoraFimTurno1 INT, HoraInicioTurno2 INT, HoraFimTurno2 INT, Descanso INT, HorasDia DOUBLE,
  ESdurJornada INT, ESTipoIntervalo0 INT, ESTipoIntervalo1 INT, ESTipoIntervalo2 INT, ESTipoIntervalo3 INT,
  ESTipoIntervalo4 INT, ESTipoIntervalo5 INT, ESTipoIntervalo6 INT, ESTipoIntervalo7 INT, ESTipoIntervalo8 INT,
  ESTpIntervFx1Ini VARCHAR(5), ESTpIntervFx1Fim VARCHAR(5), ESTpIntervFx2Ini VARCHAR(5), ESTpIntervFx2Fim VARCHAR(5),
  ESTpIntervFx3Ini VARCHAR(5), ESTpIntervFx3Fim VARCHAR(5), ESTpIntervFx4Ini VARCHAR(5), ESTpIntervFx4Fim VARCHAR(5),
  ESTpIntervFx5Ini VARCHAR(5), ESTpIntervFx5Fim VARCHAR(5), ESTpIntervFx6Ini VARCHAR(5), ESTpIntervFx6Fim VARCHAR(5),
  ESTpIntervFx7Ini VARCHAR(5), ESTpIntervFx7Fim VARCHAR(5), ESTpIntervFx8Ini VARCHAR(5), ESTpIntervFx8Fim VARCHAR(5),
  ESdurInterv1 INT, ESdurInterv2 INT, ESdurInterv3 INT, ESdurInterv4 INT, ESdurInterv5 INT, ESdurInterv6 INT,
  ESdurInterv7 INT, ESdurInterv8 INT,
  PRIMARY KEY (CodEmpresa, CodHorario, DiaSemana)
);

CREATE TABLE IF NOT EXISTS RGL_HORARIO_DIA_VARIAVEL (
  CodEmpresa VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL, DiaSemana INT NOT NULL,
  HoraInicioTurno1 INT, HoraFimTurno1 INT, HoraInicioTurno2 INT, HoraFimTurno2 INT, Descanso INT, HorasDia DOUBLE,
  ESdurJornada INT
);
ALTER TABLE RGL_HORARIO_DIA_VARIAVEL ADD COLUMN IF NOT EXISTS CodEmpresa VARCHAR(10),
  ADD COLUMN IF NOT EXISTS CodHorario VARCHAR(10), ADD COLUMN IF NOT EXISTS DiaSemana INT,
  ADD COLUMN IF NOT EXISTS HoraInicioTurno1 INT, ADD COLUMN IF NOT EXISTS HoraFimTurno1 INT,
  ADD COLUMN IF NOT EXISTS HoraInicioTurno2 INT, ADD COLUMN IF NOT EXISTS HoraFimTurno2 INT,
  ADD COLUMN IF NOT EXISTS Descanso INT, ADD COLUMN IF NOT EXISTS HorasDia DOUBLE, ADD COLUMN IF NOT EXISTS ESdurJornada INT;

-- TipoOcorrencia: 1 rest (DSR), 2 holiday, 3 compensation, 4 no work, 5 void.
CREATE TABLE IF NOT EXISTS RGL_HORARIO_CALENDARIO (
  CodEmpresa VARCHAR(10) NOT NULL, CodGrupo VARCHAR(10) NOT NULL, Dia DATETIME NOT NULL, TipoOcorrencia INT,
  PRIMARY KEY (CodEmpresa, CodGrupo, Dia)
);
ALTER TABLE RGL_HORARIO_CALENDARIO ADD COLUMN IF NOT EXISTS TipoOcorrencia INT;

CREATE TABLE IF NOT EXISTS RGL_CALENDARIO_CORES (TipoDaCor INT NOT NULL PRIMARY KEY, CodigoDaCor INT);

CREATE TABLE IF NOT EXISTS RGL_HORARIO_RUBRICA (
  CodEmpresa VARCHAR(10) NOT NULL, CodGrupo VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL,
  CodFolha VARCHAR(10) NOT NULL, CodEmpresaRubrica VARCHAR(10) NOT NULL, CodRubrica INT NOT NULL,
  Referencia DOUBLE, Valor DOUBLE,
  PRIMARY KEY (CodEmpresa, CodGrupo, CodHorario, CodFolha, CodEmpresaRubrica, CodRubrica)
);

CREATE TABLE IF NOT EXISTS RGL_HORARIO_VALES (
  CodEmpresa VARCHAR(10) NOT NULL, CodGrupo VARCHAR(10) NOT NULL, NroMes INT NOT NULL,
  Valor1 DOUBLE, Valor2 DOUBLE, Valor3 DOUBLE, PRIMARY KEY (CodEmpresa, CodGrupo, NroMes)
);

CREATE TABLE IF NOT EXISTS RUBRICA (rubCodEmpresa VARCHAR(10), rubCodigoRubrica INT, rubDenominacao VARCHAR(255));
ALTER TABLE RUBRICA ADD COLUMN IF NOT EXISTS rubCodEmpresa VARCHAR(10), ADD COLUMN IF NOT EXISTS rubCodigoRubrica INT,
  ADD COLUMN IF NOT EXISTS rubDenominacao VARCHAR(255);

-- TipoCiclo 0 normal, 1 to 5 a cycle of 7 to 35 days starting on DiaSemanaInicioCiclo (1 Sunday).
CREATE TABLE IF NOT EXISTS CPA_HORARIO (
  CodEmpHorario VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL, CodigoCJEF INT, TipoCiclo INT,
  PRIMARY KEY (CodEmpHorario, CodHorario)
);
ALTER TABLE CPA_HORARIO ADD COLUMN IF NOT EXISTS CodigoCJEF INT, ADD COLUMN IF NOT EXISTS TipoCiclo INT,
  ADD COLUMN IF NOT EXISTS TurnoUnico INT, ADD COLUMN IF NOT EXISTS CHDiaria INT, ADD COLUMN IF NOT EXISTS RepousoSemanal INT,
  ADD COLUMN IF NOT EXISTS DiaSemanaInicioCiclo INT, ADD COLUMN IF NOT EXISTS Compensatoria INT,
  ADD COLUMN IF NOT EXISTS Interjornada INT, ADD COLUMN IF NOT EXISTS IntervPreAssinalado INT,
  ADD COLUMN IF NOT EXISTS ValorDSR DOUBLE, ADD COLUMN IF NOT EXISTS IntervaloAdicional INT,
  ADD COLUMN IF NOT EXISTS DescontaIntervaloTunico INT, ADD COLUMN IF NOT EXISTS MudaFlexFixo INT,
  ADD COLUMN IF NOT EXISTS HorarCargaReduzida INT;

-- Normal schedules: Ciclo 1, DiaSemana 0; cyclic ones: Ciclo 1..n, DiaSemana 1 (Sunday) to 7.
-- Folga 0 working day, 1 rest, 2 rest and compensated.
CREATE TABLE IF NOT EXISTS CPA_HORARIO_JORNADA (
  CodEmpHorario VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL, Ciclo INT NOT NULL, DiaSemana INT NOT NULL,
  Turno1Inicio INT, Turno1Fim INT, Turno2Inicio INT, Turno2Fim INT,
  PRIMARY KEY (CodEmpHorario, CodHorario, Ciclo, DiaSemana)
);
ALTER TABLE CPA_HORARIO_JORNADA ADD COLUMN IF NOT EXISTS Turno1Inicio INT, ADD COLUMN IF NOT EXISTS Turno1Fim INT,
  ADD COLUMN IF NOT EXISTS Turno2Inicio INT, ADD COLUMN IF NOT EXISTS Turno2Fim INT,
  ADD COLUMN IF NOT EXISTS Folga INT, ADD COLUMN IF NOT EXISTS DispensaCalendario INT,
  ADD COLUMN IF NOT EXISTS TipoIntervalo1 INT, ADD COLUMN IF NOT EXISTS TipoIntervalo2 INT,
  ADD COLUMN IF NOT EXISTS Interv1Ini INT, ADD COLUMN IF NOT EXISTS Interv1Fim INT,
  ADD COLUMN IF NOT EXISTS Interv2Ini INT, ADD COLUMN IF NOT EXISTS Interv2Fim INT,
  ADD COLUMN IF NOT EXISTS DurInterv1 INT, ADD COLUMN IF NOT EXISTS DurInterv2 INT,
  ADD COLUMN IF NOT EXISTS TUHorasTrab INT, ADD COLUMN IF NOT EXISTS TUInterv INT;

CREATE TABLE IF NOT EXISTS CPA_HORARIO_NUCLEO (
  CodEmpHorario VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL, EntInicio INT, EntFim INT, IntInicio INT,
  IntFim INT, IntMin INT, IntMax INT, SaidaInicio INT, SaidaFim INT, PRIMARY KEY (CodEmpHorario, CodHorario)
);

-- The cycle a cyclic schedule is in at the end of a competence (yyyymm).
CREATE TABLE IF NOT EXISTS CPA_HORARIO_INICIO_CICLO (
  CodEmpHorario VARCHAR(10) NOT NULL, CodHorario VARCHAR(10) NOT NULL, Compet INT NOT NULL, Ciclo INT,
  PRIMARY KEY (CodEmpHorario, CodHorario, Compet)
);

-- TipoHorario 0 the plain schedule, 1 the roster.
CREATE TABLE IF NOT EXISTS RGL_HISTORICO_HORARIO (
  CodPessoa INT NOT NULL, DataAlteracao DATETIME NOT NULL, CodHorario VARCHAR(10), Observacao VARCHAR(255),
  TipoHorario INT, PRIMARY KEY (CodPessoa, DataAlteracao)
);
ALTER TABLE RGL_HISTORICO_HORARIO ADD COLUMN IF NOT EXISTS CodHorario VARCHAR(10),
  ADD COLUMN IF NOT EXISTS Observacao VARCHAR(255), ADD COLUMN IF NOT EXISTS TipoHorario INT;

-- Column order as the first-commit INSERT ... VALUES statements write it.
CREATE TABLE IF NOT EXISTS CPA_ESCALA (CodEmpresa VARCHAR(10), Competencia INT, CodEscala VARCHAR(10), Descricao VARCHAR(255));
ALTER TABLE CPA_ESCALA ADD COLUMN IF NOT EXISTS Descricao VARCHAR(255);

-- A person let off on DataPte pays the hours back from Inicio to Fim.
CREATE TABLE IF NOT EXISTS CPA_DIA_PONTE (
  CodPessoa INT NOT NULL, DataPte DATETIME NOT NULL, Inicio DATETIME, Fim DATETIME
);
ALTER TABLE CPA_DIA_PONTE ADD COLUMN IF NOT EXISTS DataPte DATETIME, ADD COLUMN IF NOT EXISTS Inicio DATETIME,
  ADD COLUMN IF NOT EXISTS Fim DATETIME, ADD COLUMN IF NOT EXISTS Horas INT, ADD COLUMN IF NOT EXISTS HorasDebito INT,
  ADD COLUMN IF NOT EXISTS SaldoPago INT, ADD COLUMN IF NOT EXISTS CompetInicio INT, ADD COLUMN IF NOT EXISTS CompetFim INT,
  ADD COLUMN IF NOT EXISTS IndiceInicio INT, ADD COLUMN IF NOT EXISTS IndiceFim INT;

CREATE TABLE IF NOT EXISTS FILIAL_CALENDARIO (CodEmpresa VARCHAR(10), NroFilial INT, Dia DATETIME, TipoOcorrencia INT);

CREATE TABLE IF NOT EXISTS MATRICULA_EXTERNA (mteCodPessoa INT, mteNroMatrExterno VARCHAR(20), mteNomeExtenso VARCHAR(255));
ALTER TABLE MATRICULA_EXTERNA ADD COLUMN IF NOT EXISTS mteNroMatrExterno VARCHAR(20),
  ADD COLUMN IF NOT EXISTS mteNomeExtenso VARCHAR(255);
