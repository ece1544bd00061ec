-- Processing and closing: the payroll lots the export writes (oMovimLote).
CREATE TABLE IF NOT EXISTS MOVIMENTO_LOTE (
  mltCodEmpresa VARCHAR(10), mltTipoFolha VARCHAR(10), mltTipoFolhaSecund VARCHAR(10), mltDataCompetencia INT,
  mltDtInicVigencia DATETIME, mltDtFimVigencia DATETIME, mltCodLote VARCHAR(20), mltDenomLote VARCHAR(100),
  mltQtdeLancamento INT, mltTotalLote DOUBLE, mltAnulada SMALLINT
);
-- The processing's suspensions (o77Processamento.sGeraHistDisciplinares).
ALTER TABLE RGL_TIPOOCORR_DISCIPLINAR ADD COLUMN IF NOT EXISTS todSuspendeAtividade SMALLINT;
