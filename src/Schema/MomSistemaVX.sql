-- Schema of the system database MomSistemaVX.mdb (a SQLite file reached through the OleDb
-- stand-in, stubs/OleDb). TradingSystems row RN=3 holds the registration (f_text.vb writes it,
-- MMain reads it at start-up). It ships unregistered: the values f_text.vb writes for a rejected
-- key (utente = codice = NOTREG1, azienda = NOTREG2), which CheckECode never accepts.
CREATE TABLE TradingSystems (RN INTEGER PRIMARY KEY AUTOINCREMENT, Titolo TEXT(255) COLLATE NOCASE,
  Portafoglio TEXT(255) COLLATE NOCASE, Mercato TEXT(255) COLLATE NOCASE,
  "Default" YESNO NOT NULL DEFAULT 0);
INSERT INTO TradingSystems (RN, Titolo, Portafoglio, Mercato, "Default")
  VALUES (3, 'Copia NON Registrata', 'Versione di Valutazione', 'Copia NON Registrata', 0);
