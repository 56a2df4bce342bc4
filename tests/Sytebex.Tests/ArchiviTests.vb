Imports Sytebex
Imports Sytebex.FunzioniLoc
Imports System.Windows.Forms

''' <summary>
''' Archivi: creazione, apertura, chiusura, eliminazione, unione, password, importazioni ed
''' esportazioni, attraverso le funzioni che chiamano i menu, sui modelli (Prt*.wsx, Sistema.mdb) fatti
''' dalla build; i file SQL Server vanno in una cartella temporanea.
''' </summary>
<Collection("Programma")>
Public Class ArchiviTests
  Implements IDisposable

  ''' <summary>
  ''' A new GUID-named folder for each test instance keeps the files of different tests apart;
  ''' Dispose deletes it.
  ''' </summary>
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-arc-" & Guid.NewGuid.ToString("N"))
  ''' <summary>
  ''' Holds the archives that Apri opened beside archivioDB, so that Dispose can close each one.
  ''' </summary>
  Private ReadOnly _aperti As New List(Of DbArchivio)
  ''' <summary>Testi dei messaggi mostrati (MsgBox, InputBox) durante il test</summary>
  Private ReadOnly _messaggi As New List(Of String)
  ''' <summary>
  ''' Every TextBox of a modal dialog gets this text; a test sets it before a call that asks for a
  ''' password.
  ''' </summary>
  Private _risposta As String = ""
  ' Risponde ai dialoghi modali (MsgBox, InputBox) con _risposta e ne annota il testo
  Private ReadOnly _timer As New RispostaModali(_messaggi, Function(f)
                                                              For Each t In RispostaModali.Controlli(Of TextBox)(f)
                                                                t.Text = _risposta
                                                              Next
                                                              Return False
                                                            End Function)
  ' Cartella dei modelli (quella dove lo stub SqlClient cerca Sytebex_File.db)
  Private Shared ReadOnly DirApp As String = AppDomain.CurrentDomain.BaseDirectory

  ''' <summary>
  ''' The constructor first closes any archive left open in the global archivioDB. It then points
  ''' the SqlClient stub at a subfolder of this test's folder and opens a copy of Sistema.mdb, so
  ''' the build's template is never changed. Finally it logs in a standard user and starts answering
  ''' dialogs, last of all so that no earlier step is answered.
  ''' </summary>
  Sub New()
    Directory.CreateDirectory(_cartella)
    archivioDB.ChiudiDB(True)
    ' The variable is process-wide. With the test's "Data Source=PROVA;Initial
    ' Catalog=Sytebex_File", the stub uses <_cartella>/server/PROVA/Sytebex_File.db. xUnit runs
    ' tests of the same "Programma" collection one at a time, so they do not clash over it.
    Environment.SetEnvironmentVariable("SYTEBEX_SQLSERVER_DIR", Path.Combine(_cartella, "server"))
    Dim sistema As String = Path.Combine(_cartella, "Sistema.mdb")
    File.Copy(Path.Combine(DirApp, "Sistema.mdb"), sistema)
    systemDB = New GestioneDB.DbSistema
    Assert.True(systemDB.Apri(sistema))
    actUser.Reset()
    actUser.IsLoggato = True
    actUser.Tipo = TipoUtente.StdUser
    actUser.UserID = "medico"
    ' This CF is the owner passed to CambiaPwdArchivio in the password test; that test later sets
    ' it to "ALTRO" to open the archive as another user.
    actUser.CF = "MDCMDC70A01H501X"
    _timer.Start()
  End Sub

  ''' <summary>
  ''' The timer is stopped first so that no dialog is answered after the test. Archives and systemDB
  ''' are closed before the folder is deleted, and a failed delete is ignored so the final check
  ''' still runs. That check fails on any recorded message containing "ERRORE", so a test that
  ''' expects one must clear _messaggi.
  ''' </summary>
  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    archivioDB.ChiudiDB(True)
    For Each a In _aperti
      a.ChiudiDB(True)
    Next
    systemDB.Chiudi()
    ' Clearing the global lets the next test's constructor create a fresh DbSistema.
    systemDB = Nothing
    Try
      Directory.Delete(_cartella, True)
    Catch ex As Exception
    End Try
    ' nessun errore nascosto (ExceptionMessage) durante il test
    Assert.DoesNotContain(_messaggi, Function(m) m.Contains("ERRORE"))
  End Sub

  ''' <summary>Nuovo archivio .wsx copiato dal modello Prt.wsx</summary>
  Private Function NuovoWsx(nome As String) As String
    Dim nomeFile As String = Path.Combine(_cartella, nome & ".wsx")
    ' Overwriting lets several tests use the same archive name, for example "Esporta".
    File.Copy(Path.Combine(DirApp, "Prt.wsx"), nomeFile, True)
    Return nomeFile
  End Function

  ''' <summary>Apre un .wsx in archivioDB, l'archivio corrente del programma, o se già aperto in un altro DbArchivio</summary>
  Private Function Apri(nomeFile As String) As DbArchivio
    ' The first archive opens in the program's global archivioDB. Any later one goes into a new
    ' DbArchivio tracked in _aperti, so "Corrente" lands in archivioDB and "Origine" in a new
    ' instance.
    Dim a As DbArchivio = archivioDB
    If a.IsConnesso Then
      a = New DbArchivio
      _aperti.Add(a)
    End If
    ' Archives are opened by file name here, so the connection and archive codes are 0, and
    ' ApriArchivio must return 1.
    Assert.Equal(1, ApriArchivio(a, DataAccess.Database.DbType.MsAccess, 0, 0, nomeFile))
    Return a
  End Function

  ''' <summary>
  ''' An attivo value of "N" marks the ditta as removed, which the maintenance test relies on; the
  ''' returned code must be positive.
  ''' </summary>
  Private Function NuovaDitta(a As DbArchivio, ragSoc As String, Optional attivo As String = "S") As Integer
    Dim d As New Record_Ditte
    d.Reset(True)
    d.ragSoc = ragSoc
    d.livello = 1
    d.attivo = attivo
    Dim codice As Integer = a.Table_Ditte_Insert(d)
    Assert.True(codice > 0)
    Return codice
  End Function

  Private Function Ditte(a As DbArchivio) As List(Of String)
    ' Names come back in the order GetElencoCodici lists the codes, and the tests compare them
    ' against ordered arrays.
    Return a.GetElencoCodici("ElencoRec_ditte", 0).Select(Function(c) a.Table_Ditte_Get(c, True).ragSoc).ToList
  End Function

  Private Function NuovoLavoratore(a As DbArchivio, nome As String, ditta As Integer) As Integer
    Dim ana As New Record_Lav_Anagrafica
    ana.Reset(True)
    ana.nome = nome
    ana.sesso = "F"
    ana.n_data = #3/4/1980#
    ana.attivo = "S"
    ' The lavoratore is written in two steps: the anagrafica first, whose codLav is read back from
    ' the inserted record, then a work period that links that codLav to the ditta.
    Dim codLav As Integer = a.Table_LavAnagrafica_Get(a.Table_LavAnagrafica_Insert(ana), True).codLav
    Dim lav As New Record_Lav_AnamLav
    lav.Reset(True)
    lav.codLav = codLav
    lav.codDitta = ditta
    lav.mansione = "Saldatrice"
    lav.inizio = #2/1/2020#
    lav.attivo = "S"
    Assert.True(a.Table_LavAnamLav_Insert(lav) > 0)
    Return codLav
  End Function

  ''' <summary>File Access (SQLite) con le tabelle date</summary>
  Private Function NuovoMdb(nome As String, ParamArray sql() As String) As String
    Dim nomeFile As String = Path.Combine(_cartella, nome)
    ' An empty file is written first because the OleDb stub throws FileNotFoundException for a
    ' Data Source that does not exist; ApriFileAccess must then return 1S for a plain mdb.
    File.WriteAllBytes(nomeFile, New Byte() {})
    Dim db As New Database
    Assert.Equal(1S, ApriFileAccess(db, nomeFile, "mdb"))
    For Each comando In sql
      ' Every statement must return a count of at least 0, and the statement text is shown if it
      ' fails.
      Assert.True(db.EseguiComando(comando) >= 0, comando)
    Next
    db.Chiudi()
    Return nomeFile
  End Function

  Private Function Valori(nomeFile As String, sql As String) As List(Of String)
    Dim db As New Database
    ApriFileAccess(db, nomeFile, "mdb")
    Dim tab As DataTable = db.GetDataTable(sql)
    db.Chiudi()
    ' The result is the first column of each row as text; unlike NuovoMdb, this helper does not
    ' check what ApriFileAccess returns.
    Return tab.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList
  End Function

  <Fact>
  Sub WsxVecchioSiAggiornaAllaVersioneCorrenteESiRiapreAlLogin()
    Dim nomeFile As String = NuovoWsx("Vecchio")
    ' il modello riportato alla versione 118, senza le colonne che il passo 119 aggiunge
    Dim db As New Database
    ' The template must open at version 119 before it is turned back to 118. The update and the
    ' three dropped columns undo what step 119 adds, so opening it through ApriArchivio must bring
    ' it back to 119.
    Assert.Equal(119S, ApriFileAccess(db, nomeFile, "wsx"))
    For Each comando In {"UPDATE a_Parametri SET Valore = '118' WHERE Codice = 1", "ALTER TABLE a_Lav_AnamLav DROP COLUMN Postazione",
                         "ALTER TABLE a_Lav_AnamLav DROP COLUMN Responsabile", "ALTER TABLE a_Lav_AnamLav DROP COLUMN Email"}
      Assert.True(db.EseguiComando(comando) >= 0, comando)
    Next
    db.Chiudi()
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, nomeFile, True))
    Assert.Equal(nomeFile, archivioDB.NomeArchivio)
    Assert.Equal(119S, VersioneArchivioWsx(nomeFile))
    ' la storia lavorativa si scrive con le colonne aggiunte
    NuovoLavoratore(archivioDB, "Neri Anna", NuovaDitta(archivioDB, "Rossi srl"))
    ' parametri letti da UserLogin per riaprire l'ultimo archivio
    Assert.Equal(CInt(DataAccess.Database.DbType.MsAccess).ToString, systemDB(GestioneDB.DbSistema.ParamType.LocUltimoArchivioTipo))
    ' Opening also records the type and file name of the archive in systemDB, the parameters named
    ' LocUltimoArchivioTipo and LocUltimoArchivioNome.
    Assert.Equal(nomeFile, systemDB(GestioneDB.DbSistema.ParamType.LocUltimoArchivioNome))
    archivioDB.ChiudiDB(False)
    Assert.False(archivioDB.IsConnesso)
  End Sub

  <Fact>
  Sub ArchivioSuServerSiCreaSiApreESiElimina()
    Dim conn As New Connessione
    conn.reset()
    conn.nome = "Server di prova"
    conn.tipo = DataAccess.Database.DbType.SQLServer
    ' The SqlClient stub ignores User ID and Password. In a fresh catalog the first archive,
    ' "Clinica", must get code 1.
    conn.stringa = "User ID=sa;Password = x;Initial Catalog=Sytebex_File;Data Source=PROVA;MultipleActiveResultSets=True"
    conn.codice = systemDB.Table_Connessione_Insert(conn)
    Dim codice As Integer = New DbArchivio().NuovoArchivio(conn.tipo, conn.stringa, "Clinica")
    Assert.Equal(1, codice)
    ' connessione e archivio si scelgono con ElencoConnessioni ed ElencoArchivi
    Using elenco As New ElencoConnessioni With {.modoSelezione = True}
      elenco.Show()
      elenco.ButtonSeleziona.PerformClick()
      Assert.Equal("Server di prova", elenco.connessioneScelta.nome)
    End Using
    Using elenco As New ElencoArchivi With {.connessione = conn}
      elenco.Show()
      elenco.ButtonSeleziona.PerformClick()
      Assert.Equal(codice, elenco.codiceScelto)
      Assert.Equal("Clinica", elenco.nomeScelto)
    End Using
    Assert.Equal(1, ApriArchivio(archivioDB, conn.tipo, conn.codice, codice, "Clinica"))
    NuovaDitta(archivioDB, "Rossi srl")
    archivioDB.ChiudiDB(False)
    ' After EliminaDB the catalog lists no archives, and the next archive, "Clinica 2", gets code
    ' 1 again with no ditte.
    Assert.Equal(1, EliminaDB(conn.tipo, conn.codice, codice))
    Assert.Equal(0, New DbArchivio().GetElencoArchivi(conn.tipo, conn.stringa).Rows.Count)
    ' il codice torna libero e il nuovo archivio non ha i dati di quello eliminato
    Assert.Equal(1, New DbArchivio().NuovoArchivio(conn.tipo, conn.stringa, "Clinica 2"))
    Assert.Equal(1, ApriArchivio(archivioDB, conn.tipo, conn.codice, 1, "Clinica 2"))
    Assert.Empty(Ditte(archivioDB))
  End Sub

  <Fact>
  Sub UnioneDiUnAltroArchivioNellArchivioCorrente()
    Dim corrente As DbArchivio = Apri(NuovoWsx("Corrente"))
    NuovaDitta(corrente, "Rossi srl")
    Dim origine As DbArchivio = Apri(NuovoWsx("Origine"))
    NuovoLavoratore(origine, "Neri Anna", NuovaDitta(origine, "Bianchi spa"))
    Dim nr As Integer
    Assert.True(corrente.ImportaDati(origine, origine.GetElencoCodici("ElencoRec_ditte", 0), origine.GetElencoCodici("ElencoRec_lav", 0), nr))
    Assert.Equal(0, nr)
    ' The ditta imported from Origine follows Rossi srl, which already has code 1. Its code in
    ' Corrente becomes 2, and the lavoratore's codDitta is changed to match.
    Assert.Equal({"Rossi srl", "Bianchi spa"}, Ditte(corrente))
    Dim lav As Record_Lav = corrente.Table_Lav_Get(corrente.GetElencoCodici("ElencoRec_lav", 0).Single, True)
    Assert.Equal("Neri Anna", lav.nome)
    Assert.Equal(2, lav.codDitta)
  End Sub

  <Fact>
  Sub EsportaInUnNuovoArchivioSoloLeDitteScelte()
    Dim corrente As DbArchivio = Apri(NuovoWsx("Corrente"))
    NuovaDitta(corrente, "Verdi snc")
    Dim scelta As Integer = NuovaDitta(corrente, "Bianchi spa")
    Dim lav As Integer = NuovoLavoratore(corrente, "Neri Anna", scelta)
    Dim nuovo As DbArchivio = Apri(NuovoWsx("Esportato"))
    Dim nr As Integer
    Assert.True(nuovo.ImportaDati(corrente, New List(Of Integer) From {scelta}, New List(Of Integer) From {lav}, nr))
    ' Only the chosen ditta is copied, so Verdi snc is absent. Bianchi spa had code 2 in the
    ' source and, as the first ditta of the empty target, gets code 1; the lavoratore follows it.
    Assert.Equal({"Bianchi spa"}, Ditte(nuovo))
    Dim lavNuovo As Record_Lav = nuovo.Table_Lav_Get(nuovo.GetElencoCodici("ElencoRec_lav", 0).Single, True)
    Assert.Equal("Neri Anna", lavNuovo.nome)
    Assert.Equal(1, lavNuovo.codDitta)
  End Sub

  <Fact>
  Sub ArchivioConPasswordRifiutaQuellaSbagliata()
    Dim nomeFile As String = NuovoWsx("Protetto")
    Dim a As DbArchivio = Apri(nomeFile)
    ' The owner's CF, an empty old password and the new one are passed; a positive result means
    ' the password was set.
    Assert.True(a.CambiaPwdArchivio(actUser.CF, "", "Segreta123") > 0)
    a.ChiudiDB(True)
    ' il proprietario entra senza password, gli altri la devono dare
    Assert.Equal(1, ApriArchivio(a, DataAccess.Database.DbType.MsAccess, 0, 0, nomeFile))
    a.ChiudiDB(True)
    actUser.CF = "ALTRO"
    _risposta = "sbagliata"
    Assert.Equal(0, ApriArchivio(a, DataAccess.Database.DbType.MsAccess, 0, 0, nomeFile))
    Assert.False(a.IsConnesso)
    Assert.Contains(_messaggi, Function(m) m.Contains(systemDB.VociLingua(12, "Password errata")))
    _messaggi.Clear()
    ' The password was set as "Segreta123" and is accepted in lower case, so the comparison
    ' ignores case.
    _risposta = "segreta123"
    Assert.Equal(1, ApriArchivio(a, DataAccess.Database.DbType.MsAccess, 0, 0, nomeFile))
  End Sub

  <Fact>
  Sub ArchivioConVersioneIlleggibileNonImpedisceDiAprirneUnAltro()
    Dim nomeFile As String = NuovoWsx("Illeggibile")
    Dim db As New Database
    Assert.Equal(119S, ApriFileAccess(db, nomeFile, "wsx"))
    ' A version value that is not a number makes opening fail with 0 and an ERRORE message. The
    ' messages are cleared so Dispose does not fail, and the same archivioDB must still open
    ' another file.
    Assert.True(db.EseguiComando("UPDATE a_Parametri SET Valore = 'abc' WHERE Codice = 1") >= 0)
    db.Chiudi()
    Assert.Equal(0, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, nomeFile))
    Assert.Contains(_messaggi, Function(m) m.Contains("ERRORE"))
    _messaggi.Clear()
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, NuovoWsx("Buono")))
  End Sub

  <Fact>
  Sub ManutenzioneEliminaRimossiEOrfani()
    Dim a As DbArchivio = Apri(NuovoWsx("Manutenzione"))
    Dim attiva As Integer = NuovaDitta(a, "Attiva")
    NuovaDitta(a, "Rimossa", "N")
    Dim nota As New Record_Ditte_Note
    nota.Reset(True)
    ' Code 99 matches no ditta, so this note is an orphan. The same record is then inserted again
    ' for the active ditta.
    nota.codDitta = 99
    nota.testo = "di una ditta che non c'è"
    nota.attivo = "S"
    Assert.True(a.Table_DitteNote_Insert(nota) > 0)
    nota.codDitta = attiva
    Assert.True(a.Table_DitteNote_Insert(nota) > 0)
    ' One orphan note goes first, then the one deactivated ditta (attivo "N"); each call returns
    ' 1.
    Assert.Equal(1, a.EliminaOrfani(True))
    Assert.Equal({attiva}, a.GetElencoCodici("ElencoRec_ditte_note", 0).Select(Function(c) a.Table_DitteNote_Get(c, True).codDitta))
    Assert.Equal(1, a.EliminaDisattivati(True))
    Assert.Equal({"Attiva"}, Ditte(a))
  End Sub

  <Fact>
  Sub ImportaDaExcelDitteELavoratori()
    ' Ditta 7 comes from the source table. The second lavoratore has no CF, no dates and no
    ' mansione; after import only one lavoratore exists (Single) and nr is 1.
    Dim mdb As String = NuovoMdb("Dati.mdb",
      "CREATE TABLE Ditte (Codice INTEGER, RagSoc TEXT, CF TEXT, PI TEXT, Indirizzo TEXT, Comune TEXT, Provincia TEXT, CAP TEXT, Telefono TEXT)",
      "INSERT INTO Ditte (Codice, RagSoc, Comune) VALUES (7, 'Officine Gialli', 'Bologna')",
      "CREATE TABLE Lavoratori (Ditta INTEGER, CF TEXT, Nome TEXT, Sesso TEXT, DataNascita DATETIME, ComuneNascita TEXT, Mansione TEXT, DataAssunzione DATETIME)",
      "INSERT INTO Lavoratori VALUES (7, 'BNCLRA80A41A944X', 'Bianco Laura', 'f', '1980-01-01', 'Bologna', 'Tornitrice', '2019-05-02')",
      "INSERT INTO Lavoratori VALUES (7, Null, 'Senza data', 'M', Null, Null, Null, Null)")
    Dim a As DbArchivio = Apri(NuovoWsx("DaExcel"))
    Dim nr As Integer
    Assert.True(a.ImportaArchivioExcel(mdb, nr))
    Assert.Equal(1, nr)
    Assert.Equal({"Officine Gialli"}, Ditte(a))
    Dim lav As Record_Lav = a.Table_Lav_Get(a.GetElencoCodici("ElencoRec_lav", 0).Single, True)
    Assert.Equal("Bianco Laura", lav.nome)
    ' The lower-case "f" in the source is stored as "F", and codDitta is the new ditta's code, not
    ' the source's 7.
    Assert.Equal("F", lav.sesso)
    Assert.Equal(a.GetElencoCodici("ElencoRec_ditte", 0).Single, lav.codDitta)
  End Sub

  <Fact>
  Sub EsportazioniLeonardoEStatisticaContengonoILavoratori()
    Dim a As DbArchivio = Apri(NuovoWsx("Esporta"))
    Dim lav As Integer = NuovoLavoratore(a, "Viola Carla", NuovaDitta(a, "Azzurri srl"))
    Dim visita As New Record_Lav_Visite
    visita.Reset(True)
    visita.codLav = lav : visita.data = #3/2/2024# : visita.tipo = "PERIODICA" : visita.attivo = "S"
    Assert.True(a.Table_LavVisite_Insert(visita, True) > 0)
    Dim colonne As String = String.Join(", ", Enumerable.Range(1, 150).Select(Function(i) "C" & i & " TEXT"))
    ' The Leonardo table has 150 text columns, C1 to C150, and the lavoratore's name is expected
    ' in C4.
    Dim leo As String = NuovoMdb("ExportLeo.mdb", "CREATE TABLE Leonardo (" & colonne & ")")
    Dim db As New Database
    ApriFileAccess(db, leo, "mdb")
    Assert.True(a.EsportaDatiLeo(db))
    db.Chiudi()
    Assert.Equal({"Viola Carla"}, Valori(leo, "SELECT C4 FROM Leonardo"))

    Dim stat As String = Path.Combine(_cartella, "Statistica.mdb")
    File.Copy(Path.Combine(DirApp, "Prt_ST.wsx"), stat)
    ' The statistics file is a copy of the Prt_ST.wsx template, and opened as "mdb_ExpStat" it
    ' must report version 110.
    Assert.Equal(110S, ApriFileAccess(db, stat, "mdb_ExpStat"))
    Assert.True(a.EsportaDatiStat(db, New List(Of Integer) From {lav}, False, False, False, #1/1/1900#, #1/1/1900#))
    db.Chiudi()
    Assert.Equal({"Viola Carla"}, Valori(stat, "SELECT Nome FROM DatiPersonali"))
    ' la mansione del periodo di lavoro alla data della visita, non la ditta
    Assert.Equal({"Saldatrice"}, Valori(stat, "SELECT Mansione FROM Visite"))
    Assert.Equal({"Azzurri srl"}, Valori(stat, "SELECT Ditta FROM Ditte"))
  End Sub

  <Fact>
  Sub LibreriaPRDaArchivio()
    Dim a As DbArchivio = Apri(NuovoWsx("PR"))
    Dim mans As New Record_Ditte_Mansioni
    mans.Reset(True)
    mans.codDitta = NuovaDitta(a, "Fonderia Ocra")
    mans.mansione = "Fonditore"
    mans.attivo = "S"
    Dim rischio As New Record_Rischi
    rischio.Reset(True)
    rischio.rischio = "Calore"
    mans.elencoRischi.Add(rischio)
    Assert.True(a.Table_DitteMansioni_Insert(mans) > 0)
    Dim listaLib As New List(Of Record_PR_Lib)
    Dim listaLink As New List(Of Record_PR_Link)
    ' One ditta with one mansione carrying one rischio must give three library records, of types
    ' L, M and R in that order, plus two links. These are then imported into this test's copy of
    ' Sistema.mdb.
    Assert.Equal(1, a.EstrapolaPR_DaArchivio(listaLib, listaLink))
    Assert.Equal({"L", "M", "R"}, listaLib.Select(Function(r) r.tipo))
    Assert.Equal(2, listaLink.Count)
    Assert.True(systemDB.PR_Importa(listaLib, listaLink) > 0)
  End Sub

  ''' <summary>Archivio Sytebex 2.x (.was) con una ditta, un paziente e la sua anagrafica, più le righe date</summary>
  Private Function Archivio2x(ParamArray altre() As String) As String
    ' Split with no delimiter splits on spaces. Each listed name becomes a TEXT column next to the
    ' typed key columns.
    Dim colDitte As String = "Codice INTEGER, Livello INTEGER, CodPadre INTEGER, Visite_Period INTEGER, " & String.Join(", ",
      Split("Ateco CC Cap_Ditta Cap_Stabil CodComStab Cod_Fiscal CodcomDitt Com_Ditta Com_Stabil Commenti Data_Mod DatoreLav Denominaz Fax_Ditta Fax_Stabil Istat Labor_Rif Med_CF Med_Email Med_Ind Med_Tel Medico Part_Iva Prv_Ditta Prv_Stabil Settore Tel_Ditta Tel_Stabil Tipo_Prod Usl Via_Ditta Via_Stabil Visite_Compl Visite_Inizio").Select(Function(c) c & " TEXT"))
    Dim colAnagr As String = "Codice INTEGER, CodPaz INTEGER, Data_Nasc DATETIME, " & String.Join(", ",
      Split("CAP CC Cod_Fiscal Com_Nasc Com_Resid Data_1avis Data_Mod Indirizzo Matricola Medico_Ind Medico_Nome Medico_Tel Nome Prov_Nasc Prov_Resid Recapito Sesso Telefono").Select(Function(c) c & " TEXT"))
    ' The minimal archive has version 80, ditta 5, and paziente 9 whose MaxAnagr of 3 points at
    ' anagrafica 3; the rows in altre are appended after these.
    Dim comandi As New List(Of String) From {
      "CREATE TABLE Parametri (Codice TEXT, Valore TEXT)", "INSERT INTO Parametri VALUES ('VERSIONE', '80')",
      "CREATE TABLE CliDitte (" & colDitte & ")", "INSERT INTO CliDitte (Codice, Livello, Denominaz, CC) VALUES (5, 1, 'Vecchia Ditta', 'S')",
      "CREATE TABLE CliAnagr (" & colAnagr & ")", "INSERT INTO CliAnagr (Codice, CodPaz, Nome, Sesso, Data_Nasc, CC) VALUES (3, 9, 'Grigi Ugo', 'M', '1970-06-01', 'S')",
      "CREATE TABLE Pazienti (Codice INTEGER, MaxAnagr INTEGER, CC TEXT)", "INSERT INTO Pazienti VALUES (9, 3, 'S')",
      "CREATE TABLE CliNote (CodPaz INTEGER)", "CREATE TABLE DocTestata (ID INTEGER)", "CREATE TABLE SelezioneCriteri (Codice INTEGER, Riga INTEGER)"}
    ' These tables exist with only a Codice column and no rows.
    For Each tabella In Split("CliCiclo DitteFile DitteGruppi CliSorve DitteVisite CliFile CliFoto CliAnFam CliAnFis CliAnLav CliAnRem CliEsami CliInfMp CliVacc Visite File Tariffe")
      comandi.Add("CREATE TABLE " & tabella & " (Codice INTEGER)")
    Next
    comandi.AddRange(altre)
    Return NuovoMdb("Vecchio.was", comandi.ToArray)
  End Function

  <Fact>
  Sub ImportaArchivio2xInUnNuovoArchivio()
    Dim was As String = Archivio2x()
    Dim a As DbArchivio = Apri(NuovoWsx("Importato"))
    Dim nr As Integer
    Assert.True(a.ImportaArchivioSytebex_2x(was, nr))
    Assert.Equal({"Vecchia Ditta"}, Ditte(a))
    Assert.Equal("Grigi Ugo", a.Table_Lav_Get(a.GetElencoCodici("ElencoRec_lav", 0).Single, True).nome)
  End Sub

  <Fact>
  Sub ImportaArchivio2xConUnAnagraficaSenzaPaziente()
    ' un'anagrafica senza paziente dopo un'altra: crea il suo lavoratore e non annulla l'importazione
    Dim was As String = Archivio2x("INSERT INTO CliAnagr (Codice, Nome, Sesso, Data_Nasc, CC) VALUES (4, 'Rosa Lia', 'F', '1985-02-03', 'S')")
    Dim a As DbArchivio = Apri(NuovoWsx("Importato"))
    Dim nr As Integer
    Assert.True(a.ImportaArchivioSytebex_2x(was, nr))
    Assert.Equal({"Grigi Ugo", "Rosa Lia"}, a.GetElencoCodici("ElencoRec_lav", 0).Select(Function(c) a.Table_Lav_Get(c, True).nome).OrderBy(Function(n) n))
  End Sub

  <Fact>
  Sub EsportazioneLeonardoDiChiNonBeveSuperalcolici()
    Dim a As DbArchivio = Apri(NuovoWsx("Esporta"))
    Dim visita As New Record_Lav_Visite
    visita.Reset(True)
    visita.codLav = NuovoLavoratore(a, "Viola Carla", NuovaDitta(a, "Azzurri srl"))
    visita.data = #3/2/2024# : visita.tipo = "PERIODICA" : visita.superalcol = "N" : visita.attivo = "S"
    Assert.True(a.Table_LavVisite_Insert(visita, True) > 0)
    ' la riga di Leonardo è quella del giudizio, con la visita di quel giorno
    Dim giudizio As New Record_Lav_Giudizi
    giudizio.Reset(True)
    giudizio.codLav = visita.codLav : giudizio.data = visita.data : giudizio.attivo = "S"
    ' The giudizio has the same date as the visita, which links the two.
    Assert.True(a.Table_LavGiudizi_Insert(giudizio, True) > 0)
    Dim leo As String = NuovoMdb("ExportLeo.mdb", "CREATE TABLE Leonardo (" & String.Join(", ", Enumerable.Range(1, 150).Select(Function(i) "C" & i & " TEXT")) & ")")
    Dim db As New Database
    ApriFileAccess(db, leo, "mdb")
    Assert.True(a.EsportaDatiLeo(db))
    db.Chiudi()
    ' Superalcol "N" on the visita must give the text "Superalcolici: No" in column C34.
    Assert.Equal({"Superalcolici: No"}, Valori(leo, "SELECT C34 FROM Leonardo"))
  End Sub

End Class
