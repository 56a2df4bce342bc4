-- Sistema.mdb: the Sytebex system database (local file) as SQLite, at SysVersionLoc 121; read by DbSistema.
-- Translation tables ship empty (a missing translation shows the caller's default text); the lookup lists of Cascata ship a few entries each, and the lists at the end are those the code reads by position.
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
-- voci delle liste di Cascata (FunzioniLoc.goCascata): comuni (codice ISTAT, provincia, CAP), professioni (codici ISTAT CP2021),
-- numeri CAS, Allegato XLII del D.Lgs. 81/2008 e, in LibCascata, i nodi padre che i chiamanti aprono con qualche voce ciascuno
INSERT INTO Comuni VALUES ('084001','Agrigento','AG','92100');
INSERT INTO Comuni VALUES ('006003','Alessandria','AL','15121');
INSERT INTO Comuni VALUES ('042002','Ancona','AN','60121');
INSERT INTO Comuni VALUES ('007003','Aosta','AO','11100');
INSERT INTO Comuni VALUES ('051002','Arezzo','AR','52100');
INSERT INTO Comuni VALUES ('005005','Asti','AT','14100');
INSERT INTO Comuni VALUES ('037006','Bologna','BO','40121');
INSERT INTO Comuni VALUES ('048017','Firenze','FI','50121');
INSERT INTO Comuni VALUES ('015146','Milano','MI','20121');
INSERT INTO Comuni VALUES ('063049','Napoli','NA','80121');
INSERT INTO Comuni VALUES ('058091','Roma','RM','00118');
INSERT INTO Comuni VALUES ('001272','Torino','TO','10121');
INSERT INTO Professioni VALUES ('4.3.2.1.0','Addetti alla contabilità');
INSERT INTO Professioni VALUES ('8.1.3.3.0','Addetti alle consegne di merci');
INSERT INTO Professioni VALUES ('6.1.2.6.1','Asfaltisti');
INSERT INTO Professioni VALUES ('6.1.2.3.0','Carpentieri e falegnami edili');
INSERT INTO Professioni VALUES ('7.4.4.4.0','Conduttori di carrelli elevatori');
INSERT INTO Professioni VALUES ('7.4.2.3.0','Conduttori di mezzi pesanti e camion');
INSERT INTO Professioni VALUES ('5.2.2.1.0','Cuochi in alberghi e ristoranti');
INSERT INTO Professioni VALUES ('6.1.2.1.0','Muratori in pietra e mattoni');
INSERT INTO Professioni VALUES ('3.2.1.1.1','Professioni sanitarie infermieristiche');
INSERT INTO Professioni VALUES ('6.2.1.2.0','Saldatori e tagliatori a fiamma');
INSERT INTO NCas VALUES ('67-64-1','Acetone');
INSERT INTO NCas VALUES ('7647-01-0','Acido cloridrico');
INSERT INTO NCas VALUES ('7664-93-9','Acido solforico');
INSERT INTO NCas VALUES ('1332-21-4','Amianto');
INSERT INTO NCas VALUES ('7664-41-7','Ammoniaca');
INSERT INTO NCas VALUES ('71-43-2','Benzene');
INSERT INTO NCas VALUES ('7440-43-9','Cadmio');
INSERT INTO NCas VALUES ('50-00-0','Formaldeide');
INSERT INTO NCas VALUES ('7439-92-1','Piombo');
INSERT INTO NCas VALUES ('108-88-3','Toluene');
INSERT INTO AllegatoXLII VALUES ('1','Produzione di auramina con il metodo Michler');
INSERT INTO AllegatoXLII VALUES ('2','I lavori che espongono agli idrocarburi policiclici aromatici presenti nella fuliggine, nel catrame o nella pece di carbone');
INSERT INTO AllegatoXLII VALUES ('3','Lavori che espongono alle polveri, fumi e nebbie prodotti durante il raffinamento del nichel a temperature elevate');
INSERT INTO AllegatoXLII VALUES ('4','Processo agli acidi forti nella fabbricazione di alcool isopropilico');
INSERT INTO AllegatoXLII VALUES ('5','Il lavoro comportante l''esposizione a polveri di legno duro');
INSERT INTO AllegatoXLII VALUES ('6','Lavori comportanti l''esposizione a polvere di silice cristallina respirabile generata da un procedimento di lavorazione');
INSERT INTO AllegatoXLII VALUES ('7','Lavori comportanti penetrazione cutanea degli oli minerali precedentemente usati nei motori a combustione interna per lubrificare e raffreddare le parti mobili all''interno del motore');
INSERT INTO AllegatoXLII VALUES ('8','Lavori comportanti l''esposizione alle emissioni di gas di scarico dei motori diesel');
INSERT INTO LibCascata VALUES (430,Null,Null,'Conclusioni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (43001,430,1,'Idoneo alla mansione specifica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (43002,430,2,'Idoneo con prescrizioni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (43003,430,3,'Idoneo con limitazioni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (43004,430,4,'Temporaneamente non idoneo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (43005,430,5,'Non idoneo permanentemente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (680,Null,Null,'Tipo visita',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (68001,680,1,'Preventiva',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (68002,680,2,'Preventiva in fase preassuntiva',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (68003,680,3,'Periodica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (68004,680,4,'Su richiesta del lavoratore',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (68005,680,5,'Cambio della mansione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (68006,680,6,'Cessazione del rapporto di lavoro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (68007,680,7,'Rientro dopo assenza per motivi di salute superiore a 60 giorni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (750,Null,Null,'Alvo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (75001,750,1,'Regolare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (75002,750,2,'Stitico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (75003,750,3,'Diarroico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (75004,750,4,'Alterno',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (760,Null,Null,'Diuresi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (76001,760,1,'Regolare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (76002,760,2,'Nicturia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (76003,760,3,'Pollachiuria',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (76004,760,4,'Disuria',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (770,Null,Null,'Dieta',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (77001,770,1,'Libera',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (77002,770,2,'Ipocalorica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (77003,770,3,'Iposodica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (77004,770,4,'Ipoglucidica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (77005,770,5,'Vegetariana',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (790,Null,Null,'Alcolici',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (79001,790,1,'Astemio',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (79002,790,2,'Bevitore occasionale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (79003,790,3,'Vino ai pasti',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (79004,790,4,'Bevitore abituale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (800,Null,Null,'Sintomi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80001,800,1,'Cefalea',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80002,800,2,'Vertigini',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80003,800,3,'Dispnea',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80004,800,4,'Tosse',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80005,800,5,'Dolore toracico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80006,800,6,'Palpitazioni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80007,800,7,'Cervicalgia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80008,800,8,'Lombalgia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80009,800,9,'Acufeni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (80010,800,10,'Astenia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (880,Null,Null,'Cute',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (88001,880,1,'Integra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (88002,880,2,'Dermatite',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (8800201,88002,1,'alle mani',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (8800202,88002,2,'agli avambracci',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (8800203,88002,3,'al volto',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (88003,880,3,'Psoriasi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (88004,880,4,'Nevi multipli',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (895,Null,Null,'Annessi cutanei',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (89501,895,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (89502,895,2,'Onicomicosi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (89503,895,3,'Alopecia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (89504,895,4,'Irsutismo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (900,Null,Null,'Sottocute e pannicolo adiposo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (90001,900,1,'Normorappresentato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (90002,900,2,'Scarsamente rappresentato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (90003,900,3,'Abbondante',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (90004,900,4,'Edemi declivi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (910,Null,Null,'Mucose',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (91001,910,1,'Rosee e umide',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (91002,910,2,'Pallide',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (91003,910,3,'Asciutte',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (91004,910,4,'Itteriche',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (920,Null,Null,'Altri organi ed apparati',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (92001,920,1,'Nessuna',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (92002,920,2,'Varici',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200201,92002,1,'all''arto inferiore destro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200202,92002,2,'all''arto inferiore sinistro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200203,92002,3,'bilaterali',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (92003,920,3,'Linfoadenopatia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200301,92003,1,'cervicale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200302,92003,2,'ascellare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200303,92003,3,'inguinale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (92004,920,4,'Ernia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200401,92004,1,'inguinale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (9200402,92004,2,'ombelicale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1610,Null,Null,'Ispezione del torace',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (161001,1610,1,'Normoconformato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (161002,1610,2,'Torace a botte',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (161003,1610,3,'Cifoscoliosi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (161004,1610,4,'Pectus excavatum',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1620,Null,Null,'Espandibilità',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (162001,1620,1,'Normale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (162002,1620,2,'Ridotta',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (162003,1620,3,'Asimmetrica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1630,Null,Null,'Palpazione del torace',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (163001,1630,1,'Fremito vocale tattile normotrasmesso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (163002,1630,2,'Fremito vocale tattile ridotto',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16300201,163002,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16300202,163002,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16300203,163002,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (163003,1630,3,'Fremito vocale tattile aumentato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16300301,163003,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16300302,163003,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16300303,163003,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1635,Null,Null,'Percussione del torace',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (163501,1635,1,'Suono chiaro polmonare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (163502,1635,2,'Ottusità',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16350201,163502,1,'alla base destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16350202,163502,2,'alla base sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16350203,163502,3,'alle basi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (163503,1635,3,'Iperfonesi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16350301,163503,1,'diffusa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16350302,163503,2,'localizzata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1640,Null,Null,'Ascoltazione del torace',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (164001,1640,1,'Murmure vescicolare normotrasmesso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (164002,1640,2,'Murmure vescicolare ridotto',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16400201,164002,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16400202,164002,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16400203,164002,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (164003,1640,3,'Murmure vescicolare aspro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1670,Null,Null,'Rumori patologici',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (167001,1670,1,'Assenti',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (167002,1670,2,'Rantoli',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16700201,167002,1,'crepitanti',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16700202,167002,2,'a piccole bolle',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16700203,167002,3,'a medie bolle',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (167003,1670,3,'Sibili',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16700301,167003,1,'inspiratori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (16700302,167003,2,'espiratori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (167004,1670,4,'Ronchi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (167005,1670,5,'Sfregamenti pleurici',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1710,Null,Null,'Ispezione precordiale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (171001,1710,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (171002,1710,2,'Itto visibile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (171003,1710,3,'Turgore giugulare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1730,Null,Null,'Azione cardiaca',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (173001,1730,1,'Ritmica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (173002,1730,2,'Aritmica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (173003,1730,3,'Extrasistolica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (173004,1730,4,'Tachicardica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (173005,1730,5,'Bradicardica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1740,Null,Null,'Toni cardiaci',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (174001,1740,1,'Toni validi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (174002,1740,2,'Toni parafonici',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (174003,1740,3,'Toni ovattati',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (174004,1740,4,'Sdoppiamento del II tono',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1750,Null,Null,'Pause',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (175001,1750,1,'Pause libere',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (175002,1750,2,'Soffio sistolico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500201,175002,1,'al focolaio mitralico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500202,175002,2,'al focolaio aortico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500203,175002,3,'al focolaio polmonare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500204,175002,4,'al focolaio tricuspidale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (175003,1750,3,'Soffio diastolico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500301,175003,1,'al focolaio mitralico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500302,175003,2,'al focolaio aortico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500303,175003,3,'al focolaio polmonare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17500304,175003,4,'al focolaio tricuspidale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1771,Null,Null,'Mingazzini',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177101,1771,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177102,1771,2,'Positivo a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177103,1771,3,'Positivo a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177104,1771,4,'Positivo bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1778,Null,Null,'Prova indice naso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177801,1778,1,'Eseguita correttamente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177802,1778,2,'Dismetria a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177803,1778,3,'Dismetria a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (177804,1778,4,'Dismetria bilaterale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1782,Null,Null,'Lasègue',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (178201,1782,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (178202,1782,2,'Positivo a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (178203,1782,3,'Positivo a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (178204,1782,4,'Positivo bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1796,Null,Null,'Muscolatura',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (179601,1796,1,'Normotrofica e normotonica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (179602,1796,2,'Ipotrofica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17960201,179602,1,'agli arti superiori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17960202,179602,2,'agli arti inferiori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (17960203,179602,3,'generalizzata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (179603,1796,3,'Ipertonica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (179604,1796,4,'Ipotonica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1810,Null,Null,'Ispezione dell''addome',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (181001,1810,1,'Piano',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (181002,1810,2,'Globoso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (181003,1810,3,'Obeso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (181004,1810,4,'Cicatrici chirurgiche',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1820,Null,Null,'Palpazione dell''addome',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (182001,1820,1,'Trattabile e non dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (182002,1820,2,'Dolente in epigastrio',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (182003,1820,3,'Dolente in ipocondrio destro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (182004,1820,4,'Dolente in fossa iliaca destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1832,Null,Null,'Riflessi osteotendinei',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (183201,1832,1,'Normoevocabili',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (183202,1832,2,'Iporeflessia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (18320201,183202,1,'agli arti superiori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (18320202,183202,2,'agli arti inferiori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (18320203,183202,3,'generalizzata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (183203,1832,3,'Iperreflessia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (18320301,183203,1,'agli arti superiori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (18320302,183203,2,'agli arti inferiori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (18320303,183203,3,'generalizzata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (1850,Null,Null,'Giordano',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (185001,1850,1,'Negativo bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (185002,1850,2,'Positivo a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (185003,1850,3,'Positivo a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (185004,1850,4,'Positivo bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (2373,Null,Null,'Unità di misura',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237301,2373,1,'dB(A)',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237302,2373,2,'dB(C)',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237303,2373,3,'m/s²',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237304,2373,4,'mg/m³',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237305,2373,5,'ppm',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237306,2373,6,'fibre/cm³',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237307,2373,7,'mSv',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237308,2373,8,'kg',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237309,2373,9,'l',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (2374,Null,Null,'Valutazione dell''esposizione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237401,2374,1,'Irrilevante per la salute',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237402,2374,2,'Non irrilevante per la salute',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237403,2374,3,'Inferiore al valore inferiore di azione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237404,2374,4,'Superiore al valore inferiore di azione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237405,2374,5,'Superiore al valore superiore di azione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (237406,2374,6,'Superiore al valore limite di esposizione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4010,Null,Null,'Dispositivi di protezione individuale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401001,4010,1,'Guanti di protezione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401002,4010,2,'Occhiali di protezione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401003,4010,3,'Otoprotettori',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401004,4010,4,'Facciale filtrante FFP2',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401005,4010,5,'Facciale filtrante FFP3',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401006,4010,6,'Elmetto di protezione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401007,4010,7,'Calzature di sicurezza',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401008,4010,8,'Indumenti di protezione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (401009,4010,9,'Imbracatura anticaduta',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4160,Null,Null,'Stato della coscienza',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (416001,4160,1,'Vigile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (416002,4160,2,'Confuso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (416003,4160,3,'Obnubilato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (416004,4160,4,'Soporoso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4170,Null,Null,'Comportamento',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (417001,4170,1,'Adeguato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (417002,4170,2,'Agitato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (417003,4170,3,'Apatico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (417004,4170,4,'Aggressivo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (417005,4170,5,'Euforico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4180,Null,Null,'Linguaggio',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (418001,4180,1,'Normale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (418002,4180,2,'Disartrico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (418003,4180,3,'Rallentato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (418004,4180,4,'Logorroico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4185,Null,Null,'Equilibrio',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (418501,4185,1,'Normale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (418502,4185,2,'Romberg positivo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (418503,4185,3,'Andatura atassica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4190,Null,Null,'Pupille',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (419001,4190,1,'Isocoriche e normoreagenti',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (419002,4190,2,'Miotiche',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (419003,4190,3,'Midriatiche',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (419004,4190,4,'Anisocoriche',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4195,Null,Null,'Conclusioni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (419501,4195,1,'Assenza di segni clinici di assunzione di sostanze',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (419502,4195,2,'Presenza di segni clinici di assunzione di sostanze',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (419503,4195,3,'Invio al SerD per accertamenti di secondo livello',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4210,Null,Null,'Condizioni generali',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (421001,4210,1,'Buone',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (421002,4210,2,'Discrete',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (421003,4210,3,'Scadute',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4220,Null,Null,'Esame psico-comportamentale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (422001,4220,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (422002,4220,2,'Lievemente alterato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (422003,4220,3,'Alterato',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4232,Null,Null,'Scolarità',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423201,4232,1,'Licenza elementare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423202,4232,2,'Licenza media',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423203,4232,3,'Qualifica professionale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423204,4232,4,'Diploma di scuola superiore',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423205,4232,5,'Laurea',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4233,Null,Null,'Ambito',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423301,4233,1,'Infortunio sul lavoro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423302,4233,2,'Infortunio in itinere',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423303,4233,3,'Malattia professionale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423304,4233,4,'Invalidità civile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4234,Null,Null,'Tipo vaccinazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423401,4234,1,'Antitetanica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423402,4234,2,'Antiepatite B',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423403,4234,3,'Antinfluenzale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423404,4234,4,'Antitifica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (423405,4234,5,'Antitubercolare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4501,Null,Null,'Alterazioni della cute',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (450101,4501,1,'Nessuna',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (450102,4501,2,'Lesioni eritematose',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45010201,450102,1,'alle mani',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45010202,450102,2,'agli avambracci',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45010203,450102,3,'al volto',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (450103,4501,3,'Lesioni desquamative',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45010301,450103,1,'alle mani',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45010302,450103,2,'agli avambracci',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45010303,450103,3,'al volto',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (450104,4501,4,'Ipercheratosi palmare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4542,Null,Null,'Alterazioni del rachide',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (454201,4542,1,'Assenti',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (454202,4542,2,'Scoliosi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45420201,454202,1,'dorsale destro-convessa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45420202,454202,2,'dorsale sinistro-convessa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45420203,454202,3,'lombare destro-convessa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45420204,454202,4,'lombare sinistro-convessa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (454203,4542,3,'Ipercifosi dorsale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (454204,4542,4,'Iperlordosi lombare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (454205,4542,5,'Rettilineizzazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45420501,454205,1,'del rachide cervicale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45420502,454205,2,'del rachide lombare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4564,Null,Null,'Prova di Wassermann',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456401,4564,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456402,4564,2,'Positivo a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456403,4564,3,'Positivo a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456404,4564,4,'Positivo bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4568,Null,Null,'Motivo visita',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456801,4568,1,'Esposizione a rumore',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456802,4568,2,'Movimentazione manuale dei carichi',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456803,4568,3,'Uso di videoterminali',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456804,4568,4,'Esposizione ad agenti chimici',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456805,4568,5,'Esposizione a vibrazioni',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (456806,4568,6,'Lavoro notturno',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4579,Null,Null,'Flessione dell''anca',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (457901,4579,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (457902,4579,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45790201,457902,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45790202,457902,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45790203,457902,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (457903,4579,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4580,Null,Null,'Abduzione dell''anca',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458001,4580,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458002,4580,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45800201,458002,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45800202,458002,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45800203,458002,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458003,4580,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4581,Null,Null,'Adduzione dell''anca',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458101,4581,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458102,4581,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45810201,458102,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45810202,458102,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45810203,458102,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458103,4581,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4582,Null,Null,'Rotazione dell''anca',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458201,4582,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458202,4582,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45820201,458202,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45820202,458202,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45820203,458202,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458203,4582,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4583,Null,Null,'Ispezione dell''articolazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458301,4583,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458302,4583,2,'Tumefazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45830201,458302,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45830202,458302,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45830203,458302,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458303,4583,3,'Arrossamento',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45830301,458303,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45830302,458303,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45830303,458303,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4584,Null,Null,'Palpazione del ginocchio',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458401,4584,1,'Non dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458402,4584,2,'Dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45840201,458402,1,'al compartimento mediale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45840202,458402,2,'al compartimento laterale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45840203,458402,3,'in sede rotulea',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458403,4584,3,'Crepitii articolari',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4585,Null,Null,'Flessione della gamba sulla coscia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458501,4585,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458502,4585,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45850201,458502,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45850202,458502,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45850203,458502,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458503,4585,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4586,Null,Null,'Flessione dorsale del piede',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458601,4586,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458602,4586,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45860201,458602,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45860202,458602,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45860203,458602,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458603,4586,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4587,Null,Null,'Flessione plantare del piede',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458701,4587,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458702,4587,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45870201,458702,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45870202,458702,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (45870203,458702,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (458703,4587,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4600,Null,Null,'Palpazione della caviglia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460001,4600,1,'Non dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460002,4600,2,'Dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46000201,460002,1,'al malleolo mediale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46000202,460002,2,'al malleolo laterale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46000203,460002,3,'al tendine d''Achille',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460003,4600,3,'Tumefazione perimalleolare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4601,Null,Null,'Ispezione della spalla',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460101,4601,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460102,4601,2,'Tumefazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46010201,460102,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46010202,460102,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46010203,460102,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460103,4601,3,'Ipotrofia muscolare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4602,Null,Null,'Elevazione della spalla',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460201,4602,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460202,4602,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46020201,460202,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46020202,460202,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46020203,460202,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460203,4602,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4603,Null,Null,'Abduzione della spalla',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460301,4603,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460302,4603,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46030201,460302,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46030202,460302,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46030203,460302,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460303,4603,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4604,Null,Null,'Rotazione interna della spalla',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460401,4604,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460402,4604,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46040201,460402,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46040202,460402,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46040203,460402,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460403,4604,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4605,Null,Null,'Rotazione esterna della spalla',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460501,4605,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460502,4605,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46050201,460502,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46050202,460502,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46050203,460502,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460503,4605,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4606,Null,Null,'Ispezione del gomito',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460601,4606,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460602,4606,2,'Tumefazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46060201,460602,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46060202,460602,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46060203,460602,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460603,4606,3,'Ipotrofia muscolare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4607,Null,Null,'Palpazione del gomito',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460701,4607,1,'Non dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460702,4607,2,'Dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46070201,460702,1,'all''epicondilo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46070202,460702,2,'all''epitroclea',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46070203,460702,3,'all''olecrano',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460703,4607,3,'Crepitii articolari',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4608,Null,Null,'Flessione del gomito',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460801,4608,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460802,4608,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46080201,460802,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46080202,460802,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46080203,460802,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460803,4608,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4609,Null,Null,'Estensione del gomito',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460901,4609,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460902,4609,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46090201,460902,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46090202,460902,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46090203,460902,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (460903,4609,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4610,Null,Null,'Pronazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461001,4610,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461002,4610,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46100201,461002,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46100202,461002,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46100203,461002,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461003,4610,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4611,Null,Null,'Supinazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461101,4611,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461102,4611,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46110201,461102,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46110202,461102,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46110203,461102,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461103,4611,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4612,Null,Null,'Ispezione del polso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461201,4612,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461202,4612,2,'Tumefazione',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46120201,461202,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46120202,461202,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46120203,461202,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461203,4612,3,'Ipotrofia muscolare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4613,Null,Null,'Palpazione del polso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461301,4613,1,'Non dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461302,4613,2,'Dolente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46130201,461302,1,'al versante radiale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46130202,461302,2,'al versante ulnare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46130203,461302,3,'al versante dorsale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46130204,461302,4,'al versante volare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461303,4613,3,'Tumefazione cistica',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4614,Null,Null,'Estensione del polso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461401,4614,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461402,4614,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46140201,461402,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46140202,461402,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46140203,461402,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461403,4614,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4615,Null,Null,'Flessione del polso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461501,4615,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461502,4615,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46150201,461502,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46150202,461502,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46150203,461502,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461503,4615,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4616,Null,Null,'Inclinazione laterale del polso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461601,4616,1,'Completa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461602,4616,2,'Limitata',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46160201,461602,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46160202,461602,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46160203,461602,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461603,4616,3,'Dolorosa',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4617,Null,Null,'Test di stancabilità',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461701,4617,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461702,4617,2,'Positivo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46170201,461702,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46170202,461702,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46170203,461702,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461703,4617,3,'Non eseguibile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4618,Null,Null,'Test del candeliere',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461801,4618,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461802,4618,2,'Positivo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46180201,461802,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46180202,461802,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46180203,461802,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461803,4618,3,'Non eseguibile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4619,Null,Null,'Phalen test',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461901,4619,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461902,4619,2,'Positivo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46190201,461902,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46190202,461902,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46190203,461902,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (461903,4619,3,'Non eseguibile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4620,Null,Null,'Test epicondilite',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462001,4620,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462002,4620,2,'Positivo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46200201,462002,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46200202,462002,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46200203,462002,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462003,4620,3,'Non eseguibile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4621,Null,Null,'Dito a scatto',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462101,4621,1,'Assente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462102,4621,2,'Presente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46210201,462102,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46210202,462102,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46210203,462102,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462103,4621,3,'Non eseguibile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4622,Null,Null,'Finkelstein',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462201,4622,1,'Negativo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462202,4622,2,'Positivo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46220201,462202,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46220202,462202,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46220203,462202,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (462203,4622,3,'Non eseguibile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4657,Null,Null,'Ispezione della tiroide',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (465701,4657,1,'Nella norma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (465702,4657,2,'Tumefazione in regione tiroidea',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (465703,4657,3,'Cicatrice da tiroidectomia',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4660,Null,Null,'Palpazione della tiroide',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (466001,4660,1,'Non palpabile',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (466002,4660,2,'Gozzo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46600201,466002,1,'diffuso',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46600202,466002,2,'nodulare',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (466003,4660,3,'Nodulo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46600301,466003,1,'al lobo destro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46600302,466003,2,'al lobo sinistro',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46600303,466003,3,'all''istmo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4673,Null,Null,'Segni oculari',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (467301,4673,1,'Assenti',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (467302,4673,2,'Esoftalmo',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730201,467302,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730202,467302,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730203,467302,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (467303,4673,3,'Iperemia congiuntivale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730301,467303,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730302,467303,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730303,467303,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (467304,4673,4,'Ptosi palpebrale',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730401,467304,1,'a destra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730402,467304,2,'a sinistra',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (46730403,467304,3,'bilateralmente',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (4700,Null,Null,'Esami',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (470001,4700,1,'Chimico clinico',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (470002,4700,2,'Elettrocardiogramma',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (470003,4700,3,'Esame urine',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (470004,4700,4,'Radiografia del torace',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (470005,4700,5,'Spirometria',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (470006,4700,6,'Udito',Null,Null,Null,Null);
INSERT INTO LibCascata VALUES (470007,4700,7,'Visiotest',Null,Null,Null,Null);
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
