-- Time bank (issues 17 and 18): the payroll sheets f77BancoHoras lists (tflHabilitado).
ALTER TABLE TIPOFOLHA ADD COLUMN IF NOT EXISTS tflHabilitado SMALLINT;
