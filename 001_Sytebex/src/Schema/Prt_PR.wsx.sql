-- Sytebex risk-profile library template Prt_PR.wsx (.wpr files, format version 100) as SQLite DDL; the build makes $(OutDir)/Prt_PR.wsx from it.
-- Column order follows the positional INSERTs of FunzioniLoc.FileWpr_Scrivi; FileWpr_Leggi reads the same names.
CREATE TABLE [Parametri] ([Codice] INTEGER NOT NULL PRIMARY KEY, [Valore] TEXT COLLATE NOCASE);
CREATE TABLE [ExportPR_Lib] ([Tipo] TEXT COLLATE NOCASE, [Codice] INTEGER, [Descrizione_1] TEXT COLLATE NOCASE, [Descrizione_2] TEXT COLLATE NOCASE, [Descrizione_3] TEXT COLLATE NOCASE, [Descrizione_4] TEXT COLLATE NOCASE, [Descrizione_5] TEXT COLLATE NOCASE);
CREATE TABLE [ExportPR_Link] ([Codice_1] INTEGER, [Codice_2] INTEGER, [Periodo] INTEGER);
INSERT INTO Parametri VALUES (1,'100');
