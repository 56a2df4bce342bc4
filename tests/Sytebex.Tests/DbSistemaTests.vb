Imports System.Windows.Forms

''' <summary>
''' DbSistema (database di sistema) su una copia del Sistema.mdb nuovo che la build fa da Schema/Sistema.mdb.sql
''' </summary>
<Collection("Programma")>
Public Class DbSistemaTests
  Implements IDisposable

  ''' <summary>
  ''' Collection("Programma") stops xUnit from running these tests in parallel with the other
  ''' classes that touch the shared systemDB and actUser.
  ''' </summary>
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-sys-" & Guid.NewGuid.ToString("N"))
  Private ReadOnly _file As String = Path.Combine(_cartella, "Sistema.mdb")
  ''' <summary>
  ''' Not ReadOnly, because Riapri swaps in a new instance.
  ''' </summary>
  Private _sys As New GestioneDB.DbSistema

  Sub New()
    Directory.CreateDirectory(_cartella)
    ' Each test works on its own copy of the build's Sistema.mdb, so changes to users,
    ' translations or parameters never leak between tests.
    File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sistema.mdb"), _file)
    Assert.True(_sys.Apri(_file))
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    _sys.Chiudi()
    Try
      Directory.Delete(_cartella, True)
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' A new DbSistema starts like a program restart. It sees rows written through another connection
  ''' and any switch to a remote DB saved by the previous instance.
  ''' </summary>
  Private Sub Riapri()
    _sys.Chiudi()
    _sys = New GestioneDB.DbSistema
    Assert.True(_sys.Apri(_file))
  End Sub

  ''' <summary>
  ''' Success is 1. The tests below expect 0 for a wrong password or an unknown user, and -1 for a
  ''' user inserted with no password set.
  ''' </summary>
  Private Function Login(userID As String, pwd As String) As Sytebex.FunzioniLoc.Utente
    Dim u As New Sytebex.FunzioniLoc.Utente
    Assert.Equal(1, _sys.UserLogin(userID, pwd, u))
    Return u
  End Function

  <Fact>
  Sub AmministratoreEntraECambiaLaPassword()
    ' "SA" logs in as the "sa" user, so the user ID match ignores case. The fresh copy accepts an
    ' empty password and flags a forced change.
    Dim u As Sytebex.FunzioniLoc.Utente = Login("SA", "")
    Assert.True(u.IsLoggato And u.IsAdmin And u.MustChangePwd)
    Assert.Equal(0, _sys.UserLogin("sa", "sbagliata", u))
    Assert.Equal(0, _sys.UserLogin("nessuno", "", u))

    ' The last argument decides MustChangePwd after the change: False here clears it, while True
    ' for "rossi" below keeps it set.
    Assert.Equal(1, _sys.UserSetPwd("sa", "Nuova1", False))
    Assert.Equal(0, _sys.UserLogin("sa", "", u))
    Assert.False(Login("sa", "Nuova1").MustChangePwd)
  End Sub

  <Fact>
  Sub UtenteAggiuntoAttivatoEModificato()
    Dim u As New Sytebex.FunzioniLoc.Utente
    u.Reset()
    u.UserID = "rossi" : u.Cognome = "Rossi" : u.Nome = "Mario" : u.CF = "RSSMRA70A01H501U" : u.Timbro1 = "Dott. Mario Rossi" : u.Tipo = 2
    Assert.True(_sys.UserInsert(u) > 0)
    Assert.Equal(-1, _sys.UserLogin("rossi", "", u))

    Assert.Equal(1, _sys.UserSetPwd("rossi", "pippo", True))
    u = Login("rossi", "pippo")
    Assert.True(u.MustChangePwd)
    Assert.False(u.IsAdmin)
    ' Tipo is a Short, so the expected value must be 2S for Equal to compare the same type.
    Assert.Equal(2S, u.Tipo)

    u.Cognome = "Bianchi" : u.Timbro2 = "Medico competente" : u.Tipo = 3
    Assert.True(_sys.UserUpdate(u) > 0)
    ' The lookup is by CF and returns "Cognome Nome", reflecting the surname just updated.
    Assert.Equal("Bianchi Mario", _sys.GetUserName("RSSMRA70A01H501U"))
    Assert.Equal({"Dott. Mario Rossi", "Medico competente"}, _sys.GetTimbroMedico("RSSMRA70A01H501U"))
    ' Unknown or empty keys give empty strings, or a record with an empty UserID, instead of
    ' Nothing.
    Assert.Equal({"", ""}, _sys.GetTimbroMedico("xyz"))
    Assert.Equal("", _sys.GetUserName(""))
    Assert.Equal(3S, _sys.Table_Utenti_Get("rossi").Tipo)
    Assert.Equal("", _sys.Table_Utenti_Get("manca").UserID)
  End Sub

  <Fact>
  Sub TraduzioneUsataOTestoDelChiamante()
    Dim db As New Database
    ' A separate Database writes the translation rows straight into the copied file. Riapri then
    ' makes _sys read them.
    Assert.True(db.Apri(Database.DbType.MsAccess, "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" & _file))
    db.EseguiComando("INSERT INTO VociLingua VALUES (2001, 'Chiudere?', 'Close?', Null, Null, Null)")
    db.EseguiComando("INSERT INTO VociLinguaElenco VALUES ('TipoUtente', 4, 'Medico', 'Doctor', Null, Null, Null)")
    db.Chiudi()
    Riapri()
    Assert.Equal("Chiudere?", _sys.VociLingua(2001, "x"))
    ' Index 2 selects the second text column. Index 4 points at a Null column, so the caller's
    ' default is returned, the same as for a missing code.
    _sys.LinguaCorrenteIndice = 2
    Assert.Equal("Close?", _sys.VociLingua(2001, "x"))
    ' The list name matches regardless of case.
    Assert.Equal("Doctor", _sys.get_VociLinguaElenco("TIPOUTENTE", 4))
    Assert.Equal("4", _sys.VociLinguaElenco("TipoUtente", -1))
    _sys.LinguaCorrenteIndice = 4
    Assert.Equal("Default", _sys.VociLingua(2001, "Default"))
    Assert.Equal("Altro", _sys.VociLingua(2002, "Altro"))
    Assert.Equal("", _sys.VociLinguaElenco("Manca", 1))
  End Sub

  <Fact>
  Sub ConnessioneMemorizzataERiletta()
    Dim c As New Sytebex.FunzioniLoc.Connessione
    c.reset()
    ' The single quote in the connection string checks that it is stored and read back unchanged.
    c.nome = "Server" : c.tipo = Database.DbType.SqlServer : c.stringa = "User ID=u;Password = p'q;Initial Catalog=Sytebex_File;Data Source=srv"
    Dim codice As Integer = _sys.Table_Connessione_Insert(c)
    Assert.True(codice > 0)
    Dim letta As Sytebex.FunzioniLoc.Connessione = _sys.Table_Connessione_Get(codice)
    Assert.Equal("Server", letta.nome)
    Assert.Equal(Database.DbType.SqlServer, letta.tipo)
    Assert.Equal(c.stringa, letta.stringa)
    ' An unknown code returns a record whose codice is 0.
    Assert.Equal(0, _sys.Table_Connessione_Get(codice + 1).codice)
  End Sub

  <Fact>
  Sub VocePRAggiuntaCollegataEdEliminata()
    Dim nessuno As New List(Of Sytebex.Record_PR_Parenti)
    Dim ditta As New Sytebex.Record_PR_Lib
    ditta.Reset(True)
    ' codice -1 marks a new record. Insert returns the code it assigns.
    ditta.codice = -1 : ditta.tipo = "L" : ditta.descrizione(0) = "OFFICINA"
    ' The empty list is passed for both relation lists, so the ditta gets no links.
    Dim codDitta As Integer = _sys.Table_PR_Lib_Insert(ditta, nessuno, nessuno, True, True)

    Dim mansione As New Sytebex.Record_PR_Lib
    mansione.Reset(True)
    mansione.codice = -1 : mansione.tipo = "M" : mansione.descrizione(0) = "SALDATORE"
    Dim padre As New Sytebex.Record_PR_Parenti With {.codice = codDitta, .tipo = "L"}
    ' The mansione is inserted with the ditta as its only given parent.
    Dim codMans As Integer = _sys.Table_PR_Lib_Insert(mansione, New List(Of Sytebex.Record_PR_Parenti) From {padre}, nessuno, True, True)

    Dim elenco As DataTable = _sys.GetDataTable("PR_DR", "2")
    Dim riga As DataRow = elenco.Select("C2 = '" & codDitta & "'").Single
    ' The test expects the row with C2 = '2' first in the list, and the new ditta with its
    ' description in C1, "S" in C4 and its tipo in C5.
    Assert.Equal(0, elenco.Rows.IndexOf(elenco.Select("C2 = '2'").Single))
    Assert.Equal({"OFFICINA", "S", "L"}, {riga("C1"), riga("C4"), riga("C5")})
    Assert.Equal("SALDATORE", _sys.Table_PR_Lib_GetPR_Parenti(codDitta, "F").Single.descrizione)
    ' Two parent ("P") links are expected for the mansione.
    Assert.Equal(2, _sys.Table_PR_Lib_GetPR_Parenti(codMans, "P").Count)

    ' Deleting the mansione also removes it from the ditta's children. A later Get returns a
    ' record with codice 0.
    Assert.True(_sys.Table_PR_Lib_Delete(codMans, True) > 0)
    Assert.Empty(_sys.Table_PR_Lib_GetPR_Parenti(codDitta, "F"))
    Assert.Equal(0, _sys.Table_PR_Lib_Get(codMans, False).codice)
  End Sub

  ''' <summary>
  ''' Esegue azione con systemDB = _sys, come nel programma; il timer passa a risposta le finestre modali e
  ''' chiude con OK quelle che risposta non gestisce. Serve un display (Xvfb)
  ''' </summary>
  Private Sub ConFinestre(azione As Action, Optional risposta As Func(Of Form, Boolean) = Nothing)
    ' The global systemDB is saved and restored in Finally, so other tests in the collection get
    ' back the previous value even if azione throws.
    Dim prima As DbSistema = Sytebex.FunzioniLoc.systemDB
    Dim timer As New RispostaModali(risposta:=risposta)
    Sytebex.FunzioniLoc.systemDB = _sys
    timer.Start()
    Try
      azione()
    Finally
      timer.Dispose()
      Sytebex.FunzioniLoc.systemDB = prima
    End Try
  End Sub

  <Fact>
  Sub ListaSenzaTraduzioneMostraLaPrimaLingua()
    _sys.LinguaCorrenteIndice = 2
    ' Language 2 has no text for these entries, so the first language's text is returned.
    Assert.Equal("Amministratore", _sys.get_VociLinguaElenco("TipoUtente", 1))
    Assert.Equal("Comparto", _sys.VociLinguaElenco(3S, "LivelliDitte", 1))
  End Sub

  <Fact>
  Sub AmministratoreSalvaIPropriDati()
    ' Gestione utenti > sa: UtenteEdit non si ferma su un campo obbligatorio vuoto e bloccato
    ConFinestre(Sub()
                  ' actUser is set from a real login before the form opens, as in the program.
                  Sytebex.FunzioniLoc.actUser = Login("sa", "")
                  Using f As New Sytebex.UtenteEdit With {.userName = "sa"}
                    f.Show()
                    f.TextBoxTimbro1.Text = "Dott. Amministratore"
                    ' The form is shown so it loads, and then it is saved through its menu item.
                    ' Any modal it raises is closed by the timer.
                    f.mnuUtente_Salva.PerformClick()
                  End Using
                End Sub)
    Assert.Equal("Dott. Amministratore", _sys.Table_Utenti_Get("sa").Timbro1)
  End Sub

  <Fact>
  Sub DbSistemaRemotoCreatoSuConnessioneVuota()
    Environment.SetEnvironmentVariable("SYTEBEX_SQLSERVER_DIR", _cartella)
    ' Set before the switch and checked after the restart, to show that Sys parameters are copied
    ' to the remote DB.
    _sys(GestioneDB.DbSistema.ParamType.SysBloccaDataStampa) = "S"
    ' Sistema > Modifica DB sistema: connessione SQL Server al server "srv" (catalogo Sytebex_Sys, vuoto)
    Dim risposto As Boolean = False
    ConFinestre(Sub() Assert.True(_sys.CambiaRemDB() > 0),
                Function(f As Form)
                  ' The flag limits filling to the first ConnessioneEdit. Later ones return False,
                  ' so the timer closes them with OK.
                  If risposto OrElse Not TypeOf f Is Sytebex.ConnessioneEdit Then Return False
                  risposto = True
                  With CType(f, Sytebex.ConnessioneEdit)
                    .TextBoxDataSource.Text = "srv" : .TextBoxUserID.Text = "sa" : .TextBoxPassword.Text = "Server1"
                    .mnuConnessione_Salva.PerformClick()
                  End With
                  Return True
                End Function)

    ' al riavvio il programma usa il DB remoto: un utente salvato va lì, non in Sistema.mdb; utenti e parametri Sys copiati
    Riapri()
    Dim u As New Sytebex.FunzioniLoc.Utente
    u.Reset()
    u.UserID = "verdi" : u.Cognome = "Verdi" : u.CF = "VRDLGU70A01H501X"
    Assert.True(_sys.UserInsert(u) > 0)
    Dim locale As New Database, remoto As New Database
    Assert.True(locale.Apri(Database.DbType.MsAccess, "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" & _file))
    ' Separate direct connections check where the new user actually landed.
    Assert.True(remoto.Apri(Database.DbType.SqlServer, "Initial Catalog=Sytebex_Sys;Data Source=srv"))
    Assert.Equal(1, CInt(remoto.QueryScalar("SELECT COUNT(*) FROM Utenti WHERE UserID = 'verdi'")))
    Assert.Equal(0, CInt(locale.QueryScalar("SELECT COUNT(*) FROM Utenti WHERE UserID = 'verdi'")))
    locale.Chiudi()
    remoto.Chiudi()
    Assert.Equal("S", _sys(GestioneDB.DbSistema.ParamType.SysBloccaDataStampa))
    ' The copied "sa" still logs in as administrator on the remote DB.
    Assert.True(Login("sa", "").IsAdmin)
  End Sub

End Class
