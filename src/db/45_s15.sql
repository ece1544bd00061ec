-- Tables the occurrence, DSR, e-mail, hour valuation, parameter, competence and layout screens
-- need beyond the data classes' files (issue 15).

-- e-mails to send; MDIPonto opens the e-mail occurrence screen only when eeeID exists
CREATE TABLE IF NOT EXISTS EML_EMAIL_ENVIO (
  eeeID INT
);
ALTER TABLE EML_EMAIL_ENVIO ADD COLUMN IF NOT EXISTS eeeID INT;
