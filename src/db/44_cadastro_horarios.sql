-- Schedule registers: the columns the schedule screen writes.
-- RegRevezamento holds the description of the shift-rotation regime.
ALTER TABLE RGL_HORARIO ADD COLUMN IF NOT EXISTS RegRevezamento VARCHAR(255), ADD COLUMN IF NOT EXISTS Observacao VARCHAR(255),
  ADD COLUMN IF NOT EXISTS TipoJornada INT, ADD COLUMN IF NOT EXISTS ESTipoJornada INT,
  ADD COLUMN IF NOT EXISTS ESHorDiaVariavel INT, ADD COLUMN IF NOT EXISTS ESHorFlexivel INT, ADD COLUMN IF NOT EXISTS ESHorNoturno INT;
ALTER TABLE RGL_HORARIO MODIFY COLUMN RegRevezamento VARCHAR(255);
