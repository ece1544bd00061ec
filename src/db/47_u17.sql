-- Payroll export (issue 17): the sheets' pick list lists the enabled ones (tflHabilitado 0 or null).
ALTER TABLE TIPOFOLHA ADD COLUMN IF NOT EXISTS tflHabilitado INT;
