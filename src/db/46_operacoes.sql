-- Operações screens: columns their SQL names that the other parts' tables lack.

-- F77ImportaTimeSheet.fBuscaCodPessoa finds the person by the branch that keys the registration.
ALTER TABLE MATRICULA_EXTERNA ADD COLUMN IF NOT EXISTS mteNroFilialChave int;
