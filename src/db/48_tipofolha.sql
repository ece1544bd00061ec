-- Payroll export and time bank: the sheets' pick lists list the enabled ones (tflHabilitado 0 or null).
ALTER TABLE TIPOFOLHA ADD COLUMN IF NOT EXISTS tflHabilitado INT;
