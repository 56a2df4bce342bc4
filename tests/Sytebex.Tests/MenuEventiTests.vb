Imports System.Reflection
Imports System.Windows.Forms
Imports Sytebex
Imports Sytebex.FunzioniLoc

''' <summary>
''' La partenza del programma (My.Application), il menu di MainMenu aperto da un utente che entra dal suo Login,
''' e gli eventi uniti in DL_Rischio, Lavoratore, SelezioneLavoratori, L_Visita e L_AnamLav.
''' Serve un display (Xvfb); i modelli Sistema.mdb e Prt.wsx sono fatti dalla build accanto ai test.
''' </summary>
<Collection("Programma")>
Public Class MenuEventiTests
  Implements IDisposable

  ''' <summary>
  ''' The folder of the assembly that contains DbArchivio. The tests copy the Sistema.mdb and
  ''' Prt.wsx templates from here and never open the templates themselves.
  ''' </summary>
  Private Shared ReadOnly DirApp As String = Path.GetDirectoryName(GetType(DbArchivio).Assembly.Location)
  ''' <summary>
  ''' Each test gets its own class instance, so each one has a fresh folder name from a new Guid.
  ''' The copies made there cannot collide between tests, and Dispose removes the folder.
  ''' </summary>
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-menu-" & Guid.NewGuid.ToString("N"))
  '''<summary>Finestre modali chiuse dal timer (messaggi inattesi)</summary>
  Private ReadOnly _modali As New List(Of String)
  ' Risponde al Login con l'utente "medico" e chiude con OK ogni altra finestra modale
  Private ReadOnly _timer As New RispostaModali(_modali, Function(f)
                                                           ' Login is the only form this callback handles.
                                                           ' Returning False for any other modal form makes
                                                           ' RispostaModali record its text in _modali and
                                                           ' close it with OK.
                                                           If TypeOf f IsNot Login Then Return False
                                                           ' These credentials only work after AvviaMainMenu
                                                           ' has inserted the user "medico" and set this
                                                           ' password in the copied Sistema.mdb.
                                                           CType(f, Login).TextBoxUserID.Text = "medico"
                                                           CType(f, Login).TextBoxPwd.Text = "Medico1"
                                                           CType(f, Login).ButtonOK.PerformClick()
                                                           Return True
                                                         End Function)
  ''' <summary>
  ''' Only AvviaMainMenu sets this. Dispose checks it to know whether the default MainMenu instance
  ''' was created and must be released.
  ''' </summary>
  Private _main As MainMenu

  Sub New()
    Directory.CreateDirectory(_cartella)
    File.Copy(Path.Combine(DirApp, "Sistema.mdb"), Path.Combine(_cartella, "Sistema.mdb"))
    ' systemDB is global state read by the forms, so swapping in the copy makes every test work on
    ' the temp file and never on the template.
    systemDB = New GestioneDB.DbSistema
    Assert.True(systemDB.Apri(Path.Combine(_cartella, "Sistema.mdb")))
    ' actUser is shared across tests. Reset clears any login left by a previous test before the CF
    ' is set to the one AvviaMainMenu gives the inserted user.
    actUser.Reset()
    actUser.CF = "MDCMRA70A01H501X"
    ' The timer starts last, so it only answers modal windows opened by the test itself.
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    ' The timer stops first so that it cannot close windows while teardown is running.
    _timer.Dispose()
    ' Setting a My.Forms default instance to Nothing disposes it. The next access then builds a
    ' new MainMenu instead of returning the one this test used.
    If _main IsNot Nothing Then Global.Sytebex.My.MyProject.Forms.MainMenu = Nothing
    archivioDB.ChiudiDB(True)
    systemDB.Chiudi()
    systemDB = Nothing
    ' Any exception from deleting the folder is swallowed, so a folder that cannot be removed
    ' never turns a passing test into a failure.
    Try
      Directory.Delete(_cartella, True)
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>MainMenu mostrato come alla partenza: Load, Login dell'utente "medico" (non amministratore)</summary>
  Private Sub AvviaMainMenu()
    Dim u As New Utente
    u.Reset()
    u.UserID = "medico" : u.Cognome = "Medico" : u.Nome = "Mario" : u.CF = "MDCMRA70A01H501X" : u.Tipo = 1
    ' The user has to exist before MainMenu is shown, because its Load opens the modal Login that
    ' the timer fills in with this UserID and password.
    Assert.True(systemDB.UserInsert(u) > 0)
    Assert.Equal(1, systemDB.UserSetPwd("medico", "Medico1", False))
    ' l'istanza predefinita, come alla partenza (il codice usa MainMenu.ProgressBar_… e MainMenu.MdiChildren)
    _main = Global.Sytebex.My.MyProject.Forms.MainMenu
    ' Show runs MainMenu_Load, which displays the modal Login. The timer confirms it from inside
    ' that modal loop, so the login is finished before Show returns.
    _main.Show()
    Application.DoEvents()
    Assert.True(actUser.IsLoggato)
  End Sub

  Private Function NuovoWsx() As String
    ' The name is fixed and File.Copy does not overwrite, so calling this twice in the same test
    ' throws an IOException.
    Dim nomeFile As String = Path.Combine(_cartella, "Prova.wsx")
    File.Copy(Path.Combine(DirApp, "Prt.wsx"), nomeFile)
    Return nomeFile
  End Function

  Private Sub ApriArchivioNuovo()
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, NuovoWsx()))
  End Sub

  ''' <summary>
  ''' Finds a non-public instance method by name only. A missing name gives Nothing, and the Invoke
  ''' then throws NullReferenceException; an overloaded name throws AmbiguousMatchException.
  ''' </summary>
  Private Shared Sub Chiama(oggetto As Object, metodo As String, ParamArray argomenti() As Object)
    oggetto.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(oggetto, argomenti)
  End Sub

  <Fact>
  Sub LaPartenzaApreIlDatabaseDiSistemaPrimaDiMainMenu()
    ' This closes and clears the systemDB opened by the constructor, so the NotNull check that
    ' follows proves OnCreateMainForm opened a new one itself.
    systemDB.Chiudi()
    systemDB = Nothing
    ' The application object is built but never run. Only its protected OnCreateMainForm is
    ' called, through Chiama.
    Dim app As New Global.Sytebex.My.MyApplication
    Chiama(app, "OnCreateMainForm")
    Assert.NotNull(systemDB)
    ' MainForm is read through reflection so that the property can be found whatever its
    ' visibility is.
    Assert.IsType(Of MainMenu)(GetType(Global.Sytebex.My.MyApplication).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(app))
    ' il Sistema.mdb nuovo accanto al programma è aperto per MainMenu_Load
    Assert.True(systemDB.IsConnesso)
    ' senza validità dell'add-on memorizzata, la partenza la inizializza nel Sistema.mdb
    Assert.True(systemDB.Apri())
    Assert.Equal("20220101", systemDB(GestioneDB.DbSistema.ParamType.SysEndPro))
  End Sub

  <Fact>
  Sub IlMenuRaggiungeISuoiComandi()
    AvviaMainMenu()
    ' Sistema > Visualizza > Toolbar
    _main.mnuSistema_Visualizza_Toolbar.PerformClick()
    ' One click must leave the toolbar hidden, which means it has to be visible right after login.
    Assert.False(_main.ToolStrip.Visible)
    ' Sistema > Opzioni: il parametro dell'opzione cambia e resta nel Sistema.mdb riaperto
    Dim prima As String = systemDB(GestioneDB.DbSistema.ParamType.LocTest)
    _main.mnuSistema_Opzioni_Test.PerformClick()
    ' Reopening the copied file makes the comparison use the value stored on disk, not one held
    ' only in memory.
    Assert.True(systemDB.Apri(Path.Combine(_cartella, "Sistema.mdb")))
    Assert.NotEqual(prima, systemDB(GestioneDB.DbSistema.ParamType.LocTest))
    ' Anagrafiche > Aziende apre l'elenco delle aziende, Finestra > Chiudi tutto lo chiude
    Chiama(_main, "ApriArchivioDati", DataAccess.Database.DbType.MsAccess, 0, 0, NuovoWsx())
    _main.mnuAnagrafiche_Ditte.PerformClick()
    Assert.Contains(_main.MdiChildren, Function(f) f.Name = "ElencoDitte")
    _main.mnuFinestra_Chiudi.PerformClick()
    Assert.Empty(_main.MdiChildren)
    ' Archivio > Chiudi
    _main.mnuArchivio_Chiudi.PerformClick()
    Assert.False(archivioDB.IsConnesso)
    ' The check is on Count, and the joined texts are the failure message, so a failed run shows
    ' which unexpected windows appeared.
    Assert.True(_modali.Count = 0, String.Join(" | ", _modali))
  End Sub

  <Fact>
  Sub CampiNumericiDiDL_Rischio()
    ' The form is never shown. Evento calls the protected On… methods, so the form's Handles run
    ' without a window.
    Using f As New DL_Rischio
      Dim lettera As New KeyPressEventArgs("a"c)
      RispostaModali.Evento(f.MaskedTextBoxQtaAnno_3, "KeyPress", lettera)
      ' Rejection is detected only by the handler replacing KeyChar. A handler that only set
      ' Handled would fail this check.
      Assert.NotEqual("a"c, lettera.KeyChar)
      Dim cifra As New KeyPressEventArgs("7"c)
      RispostaModali.Evento(f.MaskedTextBoxMisura, "KeyPress", cifra)
      Assert.Equal("7"c, cifra.KeyChar)

      f.MaskedTextBoxQtaAnno_12.Text = "abc"
      Dim annulla As New System.ComponentModel.CancelEventArgs
      ' Non-numeric text must make Validating cancel and also clear the field.
      RispostaModali.Evento(f.MaskedTextBoxQtaAnno_12, "Validating", annulla)
      Assert.True(annulla.Cancel)
      Assert.Equal("", f.MaskedTextBoxQtaAnno_12.Text)
    End Using
  End Sub

  Private Function NuovoLavoratore() As Integer
    ApriArchivioNuovo()
    ' Administrator rights are set on actUser directly, because these tests never go through
    ' Login.
    actUser.Tipo = TipoUtente.Amministratore
    Return NuovoLavoratoreProva("VERDI LUCA", "M", #5/6/1975#)
  End Function

  <Fact>
  Sub VisitaEAnamnesiLavorativaMostranoIlRecordAllApertura()
    Dim codLav As Integer = NuovoLavoratore()
    Dim visita As New Record_Lav_Visite
    visita.Reset(True)
    visita.codLav = codLav : visita.data = #3/2/2024# : visita.tipo = "PERIODICA" : visita.tipoRischio = 1 : visita.attivo = "S"
    Dim codVisita As Integer = archivioDB.Table_LavVisite_Insert(visita, True)
    Using f As New L_Visita With {.codice = codVisita, .codiceLavoratore = codLav}
      f.Show()
      Assert.Equal("PERIODICA", f.TextBoxTipo.Text)
    End Using
    Dim lavoro As New Record_Lav_AnamLav
    lavoro.Reset(True)
    Dim ditta As New Record_Ditte
    ditta.Reset(True)
    ditta.ragSoc = "OFFICINA" : ditta.livello = 3 : ditta.attivo = "S"
    ' The firm is inserted first, because the work-history record points to it through codDitta
    ' and the form's combo has to select that code.
    Dim codDitta As Integer = archivioDB.Table_Ditte_Insert(ditta)
    lavoro.codLav = codLav : lavoro.inizio = #1/9/2020# : lavoro.codDitta = codDitta : lavoro.mansione = "SALDATORE" : lavoro.attivo = "S"
    Dim codLavoro As Integer = archivioDB.Table_LavAnamLav_Insert(lavoro, True)
    Using f As New L_AnamLav With {.codice = codLavoro, .codiceLavoratore = codLav}
      f.Show()
      Assert.Equal("SALDATORE", f.ComboBoxMansione.Text)
      ' la ditta del record è scelta nella lista (i codici letti dall'archivio sono Integer come nel form)
      Assert.Equal(codDitta, CInt(f.ComboBoxDitta.SelectedValue))
    End Using
    Assert.True(_modali.Count = 0, String.Join(" | ", _modali))
  End Sub

  <Fact>
  Sub IlDoppioClickSulSemaforoCambiaEConservaIlColore()
    Dim codLav As Integer = NuovoLavoratore()
    Using f As New Lavoratore With {.codiceLavoratore = codLav}
      f.Show()
      ' The value is read from the archive both before and after, so the test checks what was
      ' saved, not what the picture shows.
      Dim prima As String = archivioDB.Table_Lav_Get(codLav, False).semaforo(6)
      RispostaModali.Evento(f.PictureBox_SN_02, "DoubleClick", EventArgs.Empty)
      Assert.NotEqual(prima, archivioDB.Table_Lav_Get(codLav, False).semaforo(6))
    End Using
    Assert.True(_modali.Count = 0, String.Join(" | ", _modali))
  End Sub

  <Fact>
  Sub LaSelezioneSalvaEAzzeraICriteri()
    ' SelezioneLavoratori needs an open archive before it is created.
    ApriArchivioNuovo()
    Using f As New SelezioneLavoratori
      f.Show()
      f.TextBox_9_tipo.Text = "PREVENTIVA"
      f.SalvaEsciToolStripButton.PerformClick()
      Assert.True(f._nuoviCriteri)
      Assert.Contains(f._extElencoSelezioneCriteri, Function(c) c.riga = TipoCriterioSel.visite_tipo AndAlso c.valore = "PREVENTIVA")
    End Using
    ' A second instance starts from fresh criteria. Reset has to clear the typed text, and
    ' AnnullaEsci has to hide the form.
    Using f As New SelezioneLavoratori
      f.Show()
      f.TextBox_9_tipo.Text = "PREVENTIVA"
      f.ResetToolStripButton.PerformClick()
      Assert.Equal("", f.TextBox_9_tipo.Text)
      f.AnnullaEsciToolStripButton.PerformClick()
      Assert.False(f.Visible)
    End Using
    Assert.True(_modali.Count = 0, String.Join(" | ", _modali))
  End Sub

  <Fact>
  Sub IlDoppioClickSugliEsamiCambiaSoloLEsitoDellaRigaCliccata()
    ApriArchivioNuovo()
    Using f As New SelezioneLavoratori
      f.Show()
      ' più alta, perché sotto le righe degli esami resti spazio vuoto
      f.SetBounds(0, 0, f.Width, f.Height + 300)
      f.TabControl1.SelectedTab = f.TabPage9
      Application.DoEvents()
      Dim g As DataGridView = f.DataGrid_9_Esami
      ' Reads the Stato column of every row as strings. It is run again after each click so the
      ' lists can be compared.
      Dim stati = Function() g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Stato").Value)).ToList
      Dim doppioClick = Sub(punto As Drawing.Point)
                          ' The DoubleClick here carries no coordinates, so the cursor is moved to
                          ' the point first for the handler to find the row under it.
                          Cursor.Position = g.PointToScreen(punto)
                          RispostaModali.Evento(g, "DoubleClick", EventArgs.Empty)
                        End Sub
      Dim prima As List(Of String) = stati()
      ' sotto le righe degli esami non cambia nulla
      doppioClick(New Drawing.Point(50, g.Height - 5))
      Assert.Equal(prima, stati())
      ' sulla seconda riga cambia solo il suo esito
      doppioClick(g.GetRowDisplayRectangle(1, False).Location + New Drawing.Size(50, 5))
      Dim dopo As List(Of String) = stati()
      Assert.NotEqual(prima(1), dopo(1))
      ' Putting back only the second row's old value and then comparing whole lists shows that no
      ' other row changed.
      dopo(1) = prima(1)
      Assert.Equal(prima, dopo)
    End Using
    Assert.True(_modali.Count = 0, String.Join(" | ", _modali))
  End Sub

End Class
