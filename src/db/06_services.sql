-- Tables of the maker's service libraries (stubs/CRAudit80, CRLibFAD80, CRSegMgr80, CRLgnMgr80,
-- CREmpMgr80, CRObsoletas) and the columns they read in tables other parts hold.

-- CRAudit80: one row for each event the program reports.
CREATE TABLE IF NOT EXISTS SIS_TRILHA_AUDITORIA (
  Sequencia BIGINT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  CodEmpresa VARCHAR(4),
  CodUsuario VARCHAR(30),
  Estacao VARCHAR(60),
  DataHora DATETIME,
  Evento VARCHAR(1000)
);

-- CRLibFAD80: options of the modules and system parameters by company and branch (0: the whole company).
CREATE TABLE IF NOT EXISTS SIS_OPCAO_MODULO (
  NroModulo SMALLINT NOT NULL,
  NroOpcao SMALLINT NOT NULL,
  Valor VARCHAR(255),
  PRIMARY KEY (NroModulo, NroOpcao)
);

CREATE TABLE IF NOT EXISTS SIS_PARAMETRO_SISTEMA (
  TipoGEF SMALLINT NOT NULL,
  CodEmpresa VARCHAR(4) NOT NULL,
  NroFilial INT NOT NULL DEFAULT 0,
  NroParametro INT NOT NULL,
  Valor VARCHAR(255),
  PRIMARY KEY (TipoGEF, CodEmpresa, NroFilial, NroParametro)
);

ALTER TABLE TIPOFOLHA_RUBRICA ADD COLUMN IF NOT EXISTS ttrTipoFolha VARCHAR(4);
ALTER TABLE TIPOFOLHA_RUBRICA ADD COLUMN IF NOT EXISTS ttrCodigoRubrica INT;
