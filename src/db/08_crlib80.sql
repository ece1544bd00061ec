-- Tables and columns that the CRLib80 stand-in (stubs/CRLib80: CR77Lib.oModObj's look-ups) reads.
-- Tables other parts may hold are created only when missing; their columns are added if missing.

-- Kind of the company's registration in the AFD header: 1 CNPJ, 2 CPF
ALTER TABLE EMPRESA ADD COLUMN IF NOT EXISTS empTipoEmpresa SMALLINT DEFAULT 1;

ALTER TABLE MATRICULA_EXTERNA ADD COLUMN IF NOT EXISTS mteCodAgrupMatr VARCHAR(10);

ALTER TABLE CPA_PESSOA ADD COLUMN IF NOT EXISTS RegraOIT SMALLINT DEFAULT 0;

ALTER TABLE ESTRUTURA_LOTACAO ADD COLUMN IF NOT EXISTS eslLotacaoNroPosicoes SMALLINT;

ALTER TABLE RGL_GRUPO_HORARIO ADD COLUMN IF NOT EXISTS CHMensal DOUBLE DEFAULT 0;
ALTER TABLE RGL_GRUPO_HORARIO ADD COLUMN IF NOT EXISTS CHSemanal DOUBLE DEFAULT 0;
ALTER TABLE RGL_GRUPO_HORARIO ADD COLUMN IF NOT EXISTS CHDiaria DOUBLE DEFAULT 0;
ALTER TABLE RGL_GRUPO_HORARIO ADD COLUMN IF NOT EXISTS DiasVT SMALLINT DEFAULT 0;
ALTER TABLE RGL_GRUPO_HORARIO ADD COLUMN IF NOT EXISTS DiasVR SMALLINT DEFAULT 0;

ALTER TABLE CPA_AUDITA_ABONO ADD COLUMN IF NOT EXISTS caaIndex INT;

-- Payroll types each profile may see (CR_f76VerifPerfilFolha)
CREATE TABLE IF NOT EXISTS SIS_PERFIL_FOLHA (
  CodPerfil VARCHAR(30) NOT NULL, CodEmpresa VARCHAR(4) NOT NULL, CodFolha VARCHAR(10) NOT NULL,
  PRIMARY KEY (CodPerfil, CodEmpresa, CodFolha)
);

-- Descriptions of the codes of the system's characteristics, e.g. SITUACAO (CR_fGetDescrCarac)
CREATE TABLE IF NOT EXISTS SIS_CARACTERISTICA (
  Caracteristica VARCHAR(30) NOT NULL, Codigo VARCHAR(10) NOT NULL, Descricao VARCHAR(100),
  PRIMARY KEY (Caracteristica, Codigo)
);

-- Edit masks of document numbers (4 CNPJ, 5 CEI) that replace the standard ones (CR_fGetMascEdicao)
CREATE TABLE IF NOT EXISTS SIS_MASCARA_EDICAO (
  CodMascara INT NOT NULL, Escopo VARCHAR(30) NOT NULL, Mascara VARCHAR(30), PRIMARY KEY (CodMascara, Escopo)
);

-- Hours a user with restricted access may work (CR_f77VerificaRestrHorario): weekday 1 Sunday .. 7
-- Saturday, from and to hh:mm
CREATE TABLE IF NOT EXISTS SIS_USUARIO_HORARIO (
  CodUsuario VARCHAR(30) NOT NULL, DiaSemana SMALLINT NOT NULL, HoraInicio CHAR(5) NOT NULL, HoraFim CHAR(5) NOT NULL,
  PRIMARY KEY (CodUsuario, DiaSemana, HoraInicio)
);
