Imports Sytebex
Imports System.Windows.Forms

''' <summary>
''' Guasti trovati usando le schede del lavoratore come un utente (sotto Mono): una nuova anamnesi lavorativa si apre
''' senza errori, la scheda di un questionario mostra la sua pagina, le griglie della scheda Lavoratore tengono le
''' colonne impostate, la descrizione grigia di un semaforo si modifica col doppio click, l'età di decesso dell'anamnesi
''' familiare non accetta lettere. Serve un display (Xvfb) e l'archivio modello Prt.wsx fatto dalla build.
''' </summary>
<Collection("Programma")>
Public Class LavoratoriQaTests
  Implements IDisposable

  Private ReadOnly _file As String = Path.Combine(Path.GetTempPath(), "sytebex-lavQa-" & Guid.NewGuid.ToString("N") & ".wsx")
  Private ReadOnly _lav As Integer
  Private ReadOnly _messaggi As New List(Of String)
  ' InputDati (descrizione del semaforo): scrive il testo e conferma; ogni altro messaggio modale (ExceptionMessage) è annotato e chiuso
  Private ReadOnly _timer As New RispostaModali(_messaggi, Function(f)
                                                              If TypeOf f IsNot InputDati Then Return False
                                                              CType(f, InputDati).TextBoxTesto.Text = "Pressione arteriosa"
                                                              CType(f, InputDati).ButtonOK.PerformClick()
                                                              Return True
                                                            End Function)

  Sub New()
    If systemDB Is Nothing Then
      systemDB = New GestioneDB.DbSistema()
      systemDB.Apri()
    End If
    actUser.Reset()
    actUser.Tipo = 1
    actUser.CF = "TESTLAVQA"
    File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Prt.wsx"), _file)
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, _file))
    Dim rec As New Record_Lav_Anagrafica
    rec.Reset(True)
    rec.nome = "NERI PAOLO" : rec.sesso = "M" : rec.n_data = #5/6/1975# : rec.attivo = "S"
    _lav = archivioDB.Table_LavAnagrafica_Get(archivioDB.Table_LavAnagrafica_Insert(rec, True), False).codLav
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    archivioDB.ChiudiDB(False)
    Try
      File.Delete(_file)
    Catch ex As Exception
    End Try
  End Sub

  <Fact>
  Sub NuovaAnamnesiLavorativaSiApreESiSalva()
    Using f As New L_AnamLav With {.codiceLavoratore = _lav}
      f.Show()
      f.TextBoxAltraDitta.Text = "Officina Rossi"
      f.ComboBoxMansione.Text = "Saldatore"
      f.SalvaToolStripButton.PerformClick()
      Assert.Empty(_messaggi)
      Assert.True(f.codice > 0)
    End Using
  End Sub

  <Fact>
  Sub IlQuestionarioMostraLaSuaPagina()
    Dim es As New Record_Lav_Visite_Esami
    es.Reset(True, 6)
    Using f As New L_VisitaEsame With {.actEsame = es, .editabile = True, .etichetta = "Visita"}
      f.Show()
      Application.DoEvents()
      Assert.True(f.TabPage6.Visible)
    End Using
  End Sub

  <Fact>
  Sub LeGriglieDellaSchedaTengonoLeColonne()
    Dim g As New Record_Lav_Giudizi
    g.Reset(True)
    g.codLav = _lav : g.data = Today : g.attivo = "S"
    Assert.True(archivioDB.Table_LavGiudizi_Insert(g, True) > 0)
    Using f As New Lavoratore With {.codiceLavoratore = _lav}
      f.Show()
      f.Aggiorna()
      CType(f.TabGiudizi.Parent, TabControl).SelectedTab = f.TabGiudizi
      Application.DoEvents()
      Assert.Equal(1, f.DataGridElenco_8.RowCount)
      Assert.False(f.DataGridElenco_8.Columns("Codice").Visible)
      Assert.Empty(_messaggi)
    End Using
  End Sub

  <Fact>
  Sub LaDescrizioneGrigiaDelSemaforoSiModificaESiVede()
    Using f As New Lavoratore With {.codiceLavoratore = _lav}
      f.Show()
      f.Aggiorna()
      GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Label_SD_03, {EventArgs.Empty})
      Assert.Equal("Pressione arteriosa", archivioDB.Table_Lav_Get(_lav, False).semaforoDescr(2))
      Assert.Equal("Pressione arteriosa", f.Label_SD_03.Text)
      Assert.Empty(_messaggi)
    End Using
  End Sub

  <Fact>
  Sub LEtaDiDecessoNonAccettaLettere()
    Using f As New L_AnamFam With {.codiceLavoratore = _lav}
      f.Show()
      Dim lettera As New KeyPressEventArgs("x"c), cifra As New KeyPressEventArgs("7"c)
      GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.TextBoxPadre_EtaDecesso, {lettera})
      GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.TextBoxMadre_EtaDecesso, {cifra})
      Assert.NotEqual("x"c, lettera.KeyChar)
      Assert.Equal("7"c, cifra.KeyChar)
    End Using
  End Sub

End Class
