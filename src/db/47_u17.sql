-- Payroll export and time bank (issue 17): the sheets' pick lists list the enabled ones (tflHabilitado 0 or null).
ALTER TABLE TIPOFOLHA ADD COLUMN IF NOT EXISTS tflHabilitado INT;
