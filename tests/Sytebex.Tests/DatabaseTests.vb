''' <summary>
''' Database (002_DataAccess) come lo usa il programma, su un file Access e su una connessione SQL Server
''' </summary>
Public Class DatabaseTests
  Implements IDisposable

  ''' <summary>
  ''' A GUID makes the folder unique for each test instance, since xUnit builds a new class instance
  ''' for every Fact, so files from different tests never collide.
  ''' </summary>
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-db-" & Guid.NewGuid.ToString("N"))
  Private ReadOnly _db As New Database

  Sub New()
    Directory.CreateDirectory(_cartella)
  End Sub

  ''' <summary>
  ''' Closing the Database first releases the file it holds, so the folder can be deleted. A failed
  ''' delete is ignored so that cleanup cannot fail a test that passed.
  ''' </summary>
  Sub Dispose() Implements IDisposable.Dispose
    _db.Chiudi()
    Try
      Directory.Delete(_cartella, True)
    Catch ex As Exception
    End Try
  End Sub

  Private Function StringaJet(nomeFile As String) As String
    Return "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" & nomeFile & ";Jet OLEDB:System database=Workgroup.mdb;Jet OLEDB:Database Password=x;Jet OLEDB:Database Locking Mode=1"
  End Function

  Private Sub ApriAccess()
    Dim nomeFile As String = Path.Combine(_cartella, "Prova.wsx")
    ' A zero-length file is written first. The test expects Apri to succeed on it and then create
    ' the table in it.
    File.WriteAllBytes(nomeFile, New Byte() {})
    Assert.True(_db.Apri(Database.DbType.MsAccess, StringaJet(nomeFile)))
    ' COLLATE NOCASE makes RagSoc comparisons ignore case, which the later 'ROSSI' and
    ' 'CONFERMATA' lookups rely on. EseguiComando is expected to return 0 for a DDL statement.
    Assert.Equal(0, _db.EseguiComando("CREATE TABLE a_Ditte (Archivio Double NOT NULL, Codice Double NOT NULL, RagSoc Text(100) COLLATE NOCASE, Data DateTime, PRIMARY KEY (Archivio, Codice))"))
  End Sub

  Private Function Conta() As Integer
    Return CInt(_db.QueryScalar("SELECT Count(*) FROM a_Ditte"))
  End Function

  <Fact>
  Sub AccessScriveELeggeConCursore()
    ApriAccess()
    ' The quoted text contains a date literal and Now. The read-back below expects both unchanged,
    ' so nothing inside a string literal may be rewritten.
    Assert.Equal(1, _db.EseguiComando("INSERT INTO a_Ditte VALUES (0, 1, 'Rossi #01/02/2003# Now', " & _db.ScriviData(#5/3/2021#.ToString) & ")"))
    Assert.Equal(1, _db.EseguiComando("INSERT INTO a_Ditte VALUES (0, 2, Null, Null)"))
    ' A second row with key (0, 2) breaks the primary key. EseguiComando reports this as -1
    ' instead of throwing.
    Assert.Equal(-1, _db.EseguiComando("INSERT INTO a_Ditte VALUES (0, 2, 'Doppia', Null)"))

    ' The filter covers both rows: the stored past date and the Null. Field lookups below mix case
    ' ("codice", "RAGSOC"), and the cursor's default indexer gives the same field as Campi.
    Dim cur As cursore = _db.Query("SELECT Codice, RagSoc, Data FROM a_Ditte WHERE Data < Now OR Data Is Null ORDER BY Codice")
    Assert.False(cur.Eof)
    Assert.Equal(1, CInt(cur.Campi("codice").Valore))
    Assert.Equal("Rossi #01/02/2003# Now", cur("RAGSOC").Valore.ToString)
    Assert.Equal(#5/3/2021#, CDate(cur.Campi("Data").Valore))
    cur.MoveNext()
    Assert.False(cur.Eof)
    Assert.True(cur.Campi("RagSoc").IsNull)
    Assert.Equal(DBNull.Value, cur.Campi("RagSoc").Valore)
    cur.MoveNext()
    Assert.True(cur.Eof)
    cur.Chiudi()

    ' The stored date has no time, but the compared value is written with 10:11:12. A match
    ' therefore requires ScriviData to keep only the date part.
    Assert.Equal(1, CInt(_db.QueryScalar("SELECT Codice FROM a_Ditte WHERE Data = " & _db.ScriviData(#5/3/2021 10:11:12 AM#.ToString))))
    Assert.Equal(1, CInt(_db.QueryScalar("SELECT Codice FROM a_Ditte WHERE RagSoc LIKE 'ROSSI" & _db.CarattereJolly & "'")))
    ' No matching row gives Nothing, not 0 or DBNull.
    Assert.Null(_db.QueryScalar("SELECT Codice FROM a_Ditte WHERE Codice = 99"))
    Dim tab As DataTable = _db.GetDataTable("SELECT Codice, Data FROM a_Ditte ORDER BY Codice")
    Assert.Equal(2, tab.Rows.Count)
    Assert.Equal(GetType(Date), tab.Columns("Data").DataType)
  End Sub

  <Fact>
  Sub AccessTransazioneAnnullataEConfermata()
    ApriAccess()
    _db.TransBegin(False)
    _db.EseguiComando("INSERT INTO a_Ditte VALUES (0, 1, 'Annullata', Null)")
    _db.TransRollBack()
    Assert.Equal(0, Conta())
    _db.TransBegin(False)
    _db.EseguiComando("INSERT INTO a_Ditte VALUES (0, 1, 'Confermata', Null)")
    _db.TransCommit()
    ' Apri with no arguments reopens the last connection, so this read proves the commit reached
    ' the file.
    _db.Chiudi()
    Assert.True(_db.Apri())
    Assert.Equal("Confermata", _db.QueryScalar("SELECT RagSoc FROM a_Ditte WHERE RagSoc = 'CONFERMATA'"))
    ' una transazione lasciata aperta finisce con la connessione: riaperta, i comandi vanno a buon fine
    _db.TransBegin(False)
    _db.Chiudi()
    Assert.True(_db.Apri())
    Assert.Equal(1, _db.EseguiComando("INSERT INTO a_Ditte VALUES (0, 2, 'Dopo', Null)"))
    ' un commit che non riesce (la transazione è già chiusa) arriva al chiamante
    _db.TransBegin(False)
    _db.EseguiComando("COMMIT")
    Assert.ThrowsAny(Of Exception)(Sub() _db.TransCommit())
  End Sub

  <Fact>
  Sub AccessFileMancanteNonSiApre()
    Dim errMsg As String = ""
    ' errMsg is filled by reference with a message naming the missing file.
    Assert.False(_db.Apri(Database.DbType.MsAccess, StringaJet(Path.Combine(_cartella, "Manca.wsx")), errMsg))
    Assert.Contains("Manca.wsx", errMsg)
    Assert.False(_db.IsConnesso)
    ' With no connection, Query returns Nothing instead of throwing.
    Assert.Null(_db.Query("SELECT 1"))
  End Sub

  <Fact>
  Sub SqlServerDataScrittaERiletta()
    ' The folder is set before the SQL Server open, and Dispose deletes it afterwards.
    Environment.SetEnvironmentVariable("SYTEBEX_SQLSERVER_DIR", _cartella)
    Assert.True(_db.Apri(Database.DbType.SqlServer, "User ID=sa;Password = x;Initial Catalog=Sytebex_Prova;Data Source=srv"))
    _db.EseguiComando("CREATE TABLE a_Archivi (Codice Double NOT NULL PRIMARY KEY, Data DateTime)")
    Assert.Equal(1, _db.EseguiComando("INSERT INTO a_Archivi VALUES (2, " & _db.ScriviData(#12/31/2020#.ToString) & ")"))
    ' Round trip on SQL Server: the same ScriviData text is used both to insert the date and to
    ' find it again.
    Assert.Equal(#12/31/2020#, CDate(_db.GetDataTable("SELECT * FROM a_Archivi WHERE Data = " & _db.ScriviData(#12/31/2020#.ToString)).Rows(0)("Data")))
  End Sub

End Class
