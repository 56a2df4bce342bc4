-- Sistema.mdb: the Sytebex system database (local file) as SQLite, at SysVersionLoc 121; read by DbSistema.
-- Translation and lookup tables ship empty (a missing translation shows the caller's default text), except the lists at the end that the code reads by position.
CREATE TABLE [Parametri] (
  [Codice] INTEGER NOT NULL,
  [Valore] TEXT COLLATE NOCASE,
  PRIMARY KEY (Codice)
);
CREATE TABLE [Utenti] (
  [UserID] TEXT COLLATE NOCASE NOT NULL,
  [Pwd] TEXT,
  [Cognome] TEXT COLLATE NOCASE,
  [Nome] TEXT COLLATE NOCASE,
  [CF] TEXT COLLATE NOCASE,
  [Timbro1] TEXT COLLATE NOCASE,
  [Timbro2] TEXT COLLATE NOCASE,
  [Tipo] INTEGER,
  [MustChangePwd] INTEGER,
  [Attivo] TEXT COLLATE NOCASE,
  PRIMARY KEY (UserID)
);
CREATE TABLE [Connessioni] (
  [Codice] INTEGER PRIMARY KEY AUTOINCREMENT,
  [Nome] TEXT COLLATE NOCASE,
  [Tipo] INTEGER,
  [Stringa] TEXT
);
CREATE TABLE [VociLingua] (
  [Codice] INTEGER NOT NULL,
  [Lingua_1] TEXT COLLATE NOCASE,
  [Lingua_2] TEXT COLLATE NOCASE,
  [Lingua_3] TEXT COLLATE NOCASE,
  [Lingua_4] TEXT COLLATE NOCASE,
  [Lingua_5] TEXT COLLATE NOCASE,
  PRIMARY KEY (Codice)
);
CREATE TABLE [VociLinguaElenco] (
  [Elenco] TEXT COLLATE NOCASE NOT NULL,
  [Indice] INTEGER NOT NULL,
  [Lingua_1] TEXT COLLATE NOCASE,
  [Lingua_2] TEXT COLLATE NOCASE,
  [Lingua_3] TEXT COLLATE NOCASE,
  [Lingua_4] TEXT COLLATE NOCASE,
  [Lingua_5] TEXT COLLATE NOCASE,
  PRIMARY KEY (Elenco, Indice)
);
CREATE TABLE [VociTestoLungo] (
  [Codice] TEXT COLLATE NOCASE NOT NULL,
  [Lingua_1] TEXT COLLATE NOCASE,
  [Lingua_2] TEXT COLLATE NOCASE,
  [Lingua_3] TEXT COLLATE NOCASE,
  [Lingua_4] TEXT COLLATE NOCASE,
  [Lingua_5] TEXT COLLATE NOCASE,
  PRIMARY KEY (Codice)
);
CREATE TABLE [Comuni] (
  [CodIstat] TEXT COLLATE NOCASE NOT NULL,
  [Comune] TEXT COLLATE NOCASE,
  [Provincia] TEXT COLLATE NOCASE,
  [CAP] TEXT COLLATE NOCASE,
  PRIMARY KEY (CodIstat)
);
CREATE TABLE [Professioni] (
  [Codice] TEXT COLLATE NOCASE NOT NULL,
  [Descrizione] TEXT COLLATE NOCASE,
  PRIMARY KEY (Codice)
);
CREATE TABLE [NCas] (
  [NCas] TEXT COLLATE NOCASE NOT NULL,
  [Descrizione] TEXT COLLATE NOCASE,
  PRIMARY KEY (NCas)
);
CREATE TABLE [AllegatoXLII] (
  [Codice] TEXT COLLATE NOCASE NOT NULL,
  [Descrizione] TEXT COLLATE NOCASE,
  PRIMARY KEY (Codice)
);
CREATE TABLE [LibCascata] (
  [Codice] INTEGER NOT NULL,
  [Padre] INTEGER,
  [Ordine] INTEGER,
  [Lingua_1] TEXT COLLATE NOCASE,
  [Lingua_2] TEXT COLLATE NOCASE,
  [Lingua_3] TEXT COLLATE NOCASE,
  [Lingua_4] TEXT COLLATE NOCASE,
  [Lingua_5] TEXT COLLATE NOCASE,
  PRIMARY KEY (Codice)
);
CREATE TABLE [TipoZoom] (
  [Esame] TEXT COLLATE NOCASE NOT NULL,
  [TipoZoom] INTEGER,
  PRIMARY KEY (Esame)
);
CREATE TABLE [PR_Lib] (
  [Codice] INTEGER NOT NULL,
  [Tipo] TEXT COLLATE NOCASE,
  [Descrizione_1] TEXT COLLATE NOCASE,
  [Descrizione_2] TEXT COLLATE NOCASE,
  [Descrizione_3] TEXT COLLATE NOCASE,
  [Descrizione_4] TEXT COLLATE NOCASE,
  [Descrizione_5] TEXT COLLATE NOCASE,
  PRIMARY KEY (Codice)
);
CREATE TABLE [PR_Link] (
  [Codice_1] INTEGER NOT NULL,
  [Codice_2] INTEGER NOT NULL,
  [Periodo] INTEGER,
  PRIMARY KEY (Codice_1, Codice_2)
);
CREATE TABLE [TestataGen] (
  [ID] INTEGER NOT NULL,
  [Titolo] TEXT COLLATE NOCASE,
  [Testo1] TEXT COLLATE NOCASE,
  [Testo2] TEXT COLLATE NOCASE,
  [Testo3] TEXT COLLATE NOCASE,
  [Testo4] TEXT COLLATE NOCASE,
  [Testo5] TEXT COLLATE NOCASE,
  [Testo6] TEXT COLLATE NOCASE,
  [Testo7] TEXT COLLATE NOCASE,
  [Testo8] TEXT COLLATE NOCASE,
  [Testo9] TEXT COLLATE NOCASE,
  [Testo10] TEXT COLLATE NOCASE,
  [Testo11] TEXT COLLATE NOCASE,
  [Testo12] TEXT COLLATE NOCASE,
  [Testo13] TEXT COLLATE NOCASE,
  [Testo14] TEXT COLLATE NOCASE,
  [Testo15] TEXT COLLATE NOCASE,
  [Testo16] TEXT COLLATE NOCASE,
  [Testo17] TEXT COLLATE NOCASE,
  [Testo18] TEXT COLLATE NOCASE,
  [Testo19] TEXT COLLATE NOCASE,
  [Testo20] TEXT COLLATE NOCASE,
  [Testo21] TEXT COLLATE NOCASE,
  [Testo22] TEXT COLLATE NOCASE,
  [Testo23] TEXT COLLATE NOCASE,
  [Testo24] TEXT COLLATE NOCASE,
  [Testo25] TEXT COLLATE NOCASE,
  [Commenti] TEXT COLLATE NOCASE,
  [Ore1] TEXT COLLATE NOCASE,
  [Ore2] TEXT COLLATE NOCASE,
  [Ore3] TEXT COLLATE NOCASE,
  [Ore4] TEXT COLLATE NOCASE,
  [Ore5] TEXT COLLATE NOCASE,
  [Ore6] TEXT COLLATE NOCASE,
  [Ore7] TEXT COLLATE NOCASE,
  [Ore8] TEXT COLLATE NOCASE,
  [Ore9] TEXT COLLATE NOCASE,
  [Ore10] TEXT COLLATE NOCASE,
  [Ore11] TEXT COLLATE NOCASE,
  [Ore12] TEXT COLLATE NOCASE,
  [Ore13] TEXT COLLATE NOCASE,
  [Ore14] TEXT COLLATE NOCASE,
  [Ore15] TEXT COLLATE NOCASE,
  [Ore16] TEXT COLLATE NOCASE,
  [Ore17] TEXT COLLATE NOCASE,
  [Ore18] TEXT COLLATE NOCASE,
  [Ore19] TEXT COLLATE NOCASE,
  [Ore20] TEXT COLLATE NOCASE,
  [Ore21] TEXT COLLATE NOCASE,
  [Ore22] TEXT COLLATE NOCASE,
  [Ore23] TEXT COLLATE NOCASE,
  [Ore24] TEXT COLLATE NOCASE,
  [Ore25] TEXT COLLATE NOCASE,
  [DocKey_1] TEXT COLLATE NOCASE,
  [DocKey_2] TEXT COLLATE NOCASE,
  [DocKey_3] TEXT COLLATE NOCASE,
  [DocKey_4] TEXT COLLATE NOCASE,
  [DocKey_5] TEXT COLLATE NOCASE,
  [DocKey_6] TEXT COLLATE NOCASE,
  [DocKey_7] TEXT COLLATE NOCASE,
  [DocKey_8] TEXT COLLATE NOCASE,
  [DocKey_9] TEXT COLLATE NOCASE,
  [DocKey_10] TEXT COLLATE NOCASE,
  PRIMARY KEY (ID)
);
CREATE TABLE [RigheGen] (
  [Testata] INTEGER,
  [Riga] INTEGER,
  [Gruppo] INTEGER,
  [Tipo] TEXT COLLATE NOCASE,
  [Tipo2] TEXT COLLATE NOCASE,
  [Tipo3] TEXT COLLATE NOCASE,
  [Descrizione] TEXT COLLATE NOCASE,
  [Ore1] TEXT COLLATE NOCASE,
  [Ore2] TEXT COLLATE NOCASE,
  [Ore3] TEXT COLLATE NOCASE,
  [Ore4] TEXT COLLATE NOCASE,
  [Ore5] TEXT COLLATE NOCASE,
  [Ore6] TEXT COLLATE NOCASE,
  [Ore7] TEXT COLLATE NOCASE,
  [Ore8] TEXT COLLATE NOCASE,
  [Ore9] TEXT COLLATE NOCASE,
  [Ore10] TEXT COLLATE NOCASE,
  [Ore11] TEXT COLLATE NOCASE,
  [Ore12] TEXT COLLATE NOCASE,
  [Ore13] TEXT COLLATE NOCASE,
  [Ore14] TEXT COLLATE NOCASE,
  [Ore15] TEXT COLLATE NOCASE,
  [Ore16] TEXT COLLATE NOCASE,
  [Ore17] TEXT COLLATE NOCASE,
  [Ore18] TEXT COLLATE NOCASE,
  [Ore19] TEXT COLLATE NOCASE,
  [Ore20] TEXT COLLATE NOCASE,
  [Ore21] TEXT COLLATE NOCASE,
  [Ore22] TEXT COLLATE NOCASE,
  [Ore23] TEXT COLLATE NOCASE,
  [Ore24] TEXT COLLATE NOCASE,
  [Ore25] TEXT COLLATE NOCASE,
  [Ore26] TEXT COLLATE NOCASE,
  [Ore27] TEXT COLLATE NOCASE,
  [Ore28] TEXT COLLATE NOCASE,
  [Ore29] TEXT COLLATE NOCASE,
  [Ore30] TEXT COLLATE NOCASE
);
CREATE INDEX [ix_RigheGen] ON [RigheGen] (Testata, Riga);
CREATE INDEX [ix_PR_Link_2] ON [PR_Link] (Codice_2);
INSERT INTO Parametri VALUES (1,'121');
-- administrator (Tipo 0): login sa, empty password to be changed at the first login; name and tax code filled, as UtenteEdit requires them
INSERT INTO Utenti VALUES ('sa','','Amministratore','Sistema','SA',Null,Null,0,1,'S');
-- risk-profile category nodes: 1 root, 2 aziende/reparti (L), 3 mansioni (M), 5 rischi (R), 4 esami (E), 21 M+R, 22 R+E
INSERT INTO PR_Lib VALUES (1,'T','PROFILI DI RISCHIO',Null,Null,Null,Null);
INSERT INTO PR_Lib VALUES (2,'T','AZIENDE/REPARTI',Null,Null,Null,Null);
INSERT INTO PR_Lib VALUES (3,'T','MANSIONI',Null,Null,Null,Null);
INSERT INTO PR_Lib VALUES (4,'T','ESAMI',Null,Null,Null,Null);
INSERT INTO PR_Lib VALUES (5,'T','RISCHI',Null,Null,Null,Null);
INSERT INTO PR_Lib VALUES (21,'T','MANSIONI E RISCHI',Null,Null,Null,Null);
INSERT INTO PR_Lib VALUES (22,'T','RISCHI ED ESAMI',Null,Null,Null,Null);
INSERT INTO PR_Link VALUES (1,2,0);
INSERT INTO PR_Link VALUES (1,3,0);
INSERT INTO PR_Link VALUES (1,5,0);
INSERT INTO PR_Link VALUES (1,4,0);
INSERT INTO PR_Link VALUES (21,3,0);
INSERT INTO PR_Link VALUES (21,5,0);
INSERT INTO PR_Link VALUES (22,5,0);
INSERT INTO PR_Link VALUES (22,4,0);
-- tipi di esame con il dettaglio (L_EsameZoom): 1 udito, 2 spirometria, 3 chimico clinico
INSERT INTO TipoZoom VALUES ('Udito',1);
INSERT INTO TipoZoom VALUES ('Spirometria',2);
INSERT INTO TipoZoom VALUES ('Chimico clinico',3);
-- lists the program reads by position (VociLinguaElenco; index -1 = MAX(Indice)); Italian only, other languages Null (DbSistema shows the Italian text)
-- superalcolici: position 1..4 = M, F, N, S (L_Visita.5.vb, DBArchivio.20.vb, FunzioniStampa.16.vb)
INSERT INTO VociLinguaElenco VALUES ('Superalcol',1,'Moderato',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('Superalcol',2,'Forte',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('Superalcol',3,'Non beve superalcolici',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('Superalcol',4,'Saltuario',Null,Null,Null,Null);
-- fumo: 1..4 = S, N, E, X (L_Visita.5.vb, DbArchivio.16.vb, FunzioniStampa.16.vb)
INSERT INTO VociLinguaElenco VALUES ('Fumo',1,'Fuma',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('Fumo',2,'Non fuma',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('Fumo',3,'Ex fumatore/trice',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('Fumo',4,'Fuma sigaretta elettronica',Null,Null,Null,Null);
-- esito esame: StatoEsame 0..2
INSERT INTO VociLinguaElenco VALUES ('EsitoEsame',0,'Non fatto',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('EsitoEsame',1,'Compatibile',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('EsitoEsame',2,'Alterato',Null,Null,Null,Null);
-- tipo di esposizione 0..5 (L_Giudizio.Designer.vb)
INSERT INTO VociLinguaElenco VALUES ('TipoRischio',0,'Esposizione alle radiazioni ionizzanti cat. A',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoRischio',1,'Esposizione alle radiazioni ionizzanti cat. B',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoRischio',2,'Esp. alle radiazioni ionizzanti cat. A e altri fattori di rischio',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoRischio',3,'Esp. alle radiazioni ionizzanti cat. B e altri fattori di rischio',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoRischio',4,'Esp. ai fattori di rischio 81/2008',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoRischio',5,'Assenza di rischi professionali',Null,Null,Null,Null);
-- giudizio alla mansione 1..5 (DbArchivio.37.vb, FunzioniLoc.importazioneConfrontoVoce G_mans)
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizio',1,'Idoneo',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizio',2,'Idoneo con prescrizioni/limitazioni temporanee',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizio',3,'Idoneo con prescrizioni/limitazioni permanenti',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizio',4,'Temporaneamente non idoneo',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizio',5,'Non idoneo',Null,Null,Null,Null);
-- giudizio RI 1..5 (FunzioniLoc.importazioneConfrontoVoce G_ri)
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizioRI',1,'Idoneo',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizioRI',2,'Non idoneo',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizioRI',3,'Idoneo con le seguenti condizioni',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizioRI',4,'Temporaneamente non idoneo',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoGiudizioRI',5,'Sorv. med. dopo la cessazione dell''esposizione',Null,Null,Null,Null);
-- Audit-C domanda 1: positions 1..5, shown as the score 0..4 of the legend (L_VisitaEsame.11.vb)
INSERT INTO VociLinguaElenco VALUES ('AuditC_1',1,'0',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_1',2,'1',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_1',3,'2',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_1',4,'3',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_1',5,'4',Null,Null,Null,Null);
-- Audit-C domanda 2: positions 1..5, shown as the score 0..4 of the legend (L_VisitaEsame.11.vb)
INSERT INTO VociLinguaElenco VALUES ('AuditC_2',1,'0',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_2',2,'1',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_2',3,'2',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_2',4,'3',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_2',5,'4',Null,Null,Null,Null);
-- Audit-C domanda 3: positions 1..5, shown as the score 0..4 of the legend (L_VisitaEsame.11.vb)
INSERT INTO VociLinguaElenco VALUES ('AuditC_3',1,'0',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_3',2,'1',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_3',3,'2',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_3',4,'3',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('AuditC_3',5,'4',Null,Null,Null,Null);
-- tipo utente 1..3 (FunzioniGen.TipoUtente)
INSERT INTO VociLinguaElenco VALUES ('TipoUtente',1,'Amministratore',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoUtente',2,'Amministratore light',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('TipoUtente',3,'Utente standard',Null,Null,Null,Null);
-- tipo database: 2 = DataAccess.Database.DbType.SqlServer
INSERT INTO VociLinguaElenco VALUES ('TipoDB',2,'SQL Server',Null,Null,Null,Null);
-- livelli ditte 1..5 (ElencoDitte, DbArchivio.6.vb); 5 lies under an Azienda or a Reparto (DbArchivio.14.vb CheckLivelli)
INSERT INTO VociLinguaElenco VALUES ('LivelliDitte',1,'Comparto',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('LivelliDitte',2,'Area',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('LivelliDitte',3,'Azienda',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('LivelliDitte',4,'Reparto',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('LivelliDitte',5,'Sottoreparto',Null,Null,Null,Null);
-- mesi 1..12
INSERT INTO VociLinguaElenco VALUES ('NomeMese',1,'Gennaio',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',2,'Febbraio',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',3,'Marzo',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',4,'Aprile',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',5,'Maggio',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',6,'Giugno',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',7,'Luglio',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',8,'Agosto',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',9,'Settembre',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',10,'Ottobre',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',11,'Novembre',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeMese',12,'Dicembre',Null,Null,Null,Null);
-- intestazioni delle stampe, by header code (FunzioniStampa.3.vb GetIntestazione)
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',1,'Certificato di idoneità',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',2,'Libretto sanitario',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',3,'Documento sanitario personale',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',4,'Visita',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',5,'Sopralluogo',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',6,'Relazione',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',7,'Programmazione',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',8,'Registro degli esposti',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',9,'Questionario',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',10,'Cartella sanitaria e di rischio',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',11,'Esame',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',12,'Elenco',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NomeStampa',13,'Vaccinazione',Null,Null,Null,Null);
-- capitoli della relazione 0..8 (FunzioniStampa.7.vb, funzioniStampa.10.vb)
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',0,'Relazione annuale sugli accertamenti sanitari periodici',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',1,'Introduzione',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',2,'Dati generali sull''azienda',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',3,'Prestazioni effettuate nel periodo considerato',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',4,'Dati biostatistici',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',5,'Allegato ''A''',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',6,'Allegato ''B''',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',7,'Elenchi lavoratori',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('CapitoliRelazione',8,'Sommario',Null,Null,Null,Null);
-- testi di default dell'anamnesi, GetDefaultNDN("ANAM", 1..5) (FunzioniStampa.14.vb-18.vb)
INSERT INTO VociLinguaElenco VALUES ('NDN_anamnesi',1,'Anamnesi lavorativa',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NDN_anamnesi',2,'Infortuni, malattie professionali, invalidità',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NDN_anamnesi',3,'Anamnesi fisiologica',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NDN_anamnesi',4,'Anamnesi patologica',Null,Null,Null,Null);
INSERT INTO VociLinguaElenco VALUES ('NDN_anamnesi',5,'Anamnesi familiare',Null,Null,Null,Null);
