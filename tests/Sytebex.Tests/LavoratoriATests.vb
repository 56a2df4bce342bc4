Imports Sytebex

''' <summary>
''' Schede del lavoratore L_Anagrafica, L_Accertamento, L_AnamFam, L_AnamFis, L_AnamPatRem, L_Diario: il record salvato
''' dalla scheda (Salva) si legge nell'elenco della scheda Lavoratore; "Modifica" salva una nuova versione e disattiva
''' quella sostituita. Serve un display (Xvfb) e l'archivio modello Prt.wsx fatto dalla build.
''' </summary>
<Collection("Programma")>
Public Class LavoratoriATests
  Implements IDisposable

  ''' <summary>
  ''' Every test starts on a fresh archive holding only the female worker created in the
  ''' constructor.
  ''' </summary>
  Private ReadOnly _file As String = ApriArchivioProva("lavA", "TESTLAVA")
  Private ReadOnly _lav As Integer
  ' ogni finestra modale è annotata e chiusa: un messaggio inatteso fa fallire il test invece di fermarlo
  Private ReadOnly _messaggi As New List(Of String)
  Private ReadOnly _timer As New RispostaModali(_messaggi)

  Sub New()
    ' Un lavoratore per le schede: la nuova anagrafica senza lavoratore crea anche il lavoratore
    _lav = NuovoLavoratoreProva("BIANCHI ANNA", "F", #3/4/1980#)
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    ChiudiArchivioProva(_file)
    _timer.Dispose()
    Assert.Empty(_messaggi)
  End Sub

  ''' <summary>
  ''' A code of 0, the default, falls back to the fixture's worker; GetDataTable takes the code as
  ''' text.
  ''' </summary>
  Private Function Elenco(nome As String, Optional lav As Integer = 0) As DataTable
    If lav = 0 Then lav = _lav
    Return archivioDB.GetDataTable(nome, lav.ToString, 0, #1/1/1900#)
  End Function

  <Fact>
  Sub AnagraficaCreaIlNuovoLavoratore()
    ' With nomeNuovoLavoratore set and no worker code, Salva creates the worker too and exposes
    ' its code in codiceLavoratore; the name becomes the worker's L_nome attribute.
    Using f As New L_Anagrafica With {.nomeNuovoLavoratore = "ROSSI MARIO"}
      f.Aggiorna()
      Assert.Equal("ROSSI MARIO", f.TextBoxNome.Text)
      f.DateTimePickerN_Data.Value = #1/2/1970#
      f.DateTimePickerN_Data.Checked = True
      f.TextBoxCF.Text = "RSSMRA70A01H501X"
      f.SalvaToolStripButton.PerformClick()
      Assert.True(f.codiceLavoratore > 0)
      Assert.Equal("ROSSI MARIO", archivioDB.GetAttributo("L_nome", f.codiceLavoratore))
      Dim r As DataRow = Elenco("ElencoAnagraficaLavoratore", f.codiceLavoratore).Rows(0)
      Assert.Equal(f.codice, CInt(r("Codice")))
      Assert.Equal("S", r("Attivo"))
      ' dopo il salvataggio si apre la scheda del nuovo lavoratore
      Dim schede = Global.Sytebex.My.MyProject.Forms.MainMenu.MdiChildren.OfType(Of Lavoratore).Where(Function(l) l.codiceLavoratore = f.codiceLavoratore).ToList()
      Assert.NotEmpty(schede)
      ' The Lavoratore windows opened by the save are disposed so they don't stay among MainMenu's
      ' children during later tests.
      schede.ForEach(Sub(l) l.Dispose())
    End Using
  End Sub

  <Fact>
  Sub ModificaSalvaUnaNuovaVersioneEDisattivaLaVecchia()
    ' The fixture's worker already has one anagraphic record, which is the first row of this list.
    Dim vecchia As Integer = CInt(Elenco("ElencoAnagraficaLavoratore").Rows(0)("Codice"))
    Using f As New L_Anagrafica With {.codice = vecchia}
      f.Aggiorna()
      Assert.Equal("BIANCHI ANNA", f.TextBoxNome.Text)
      ' Modifica followed by Salva gives a new code; the list then holds exactly two rows, the old
      ' one inactive and the new one active, and the L_nome attribute follows the new version.
      f.mnuDocumento_Modifica.PerformClick()
      f.TextBoxNome.Text = "BIANCHI ANNA MARIA"
      f.SalvaToolStripButton.PerformClick()
      Assert.NotEqual(vecchia, f.codice)
      Dim righe = Elenco("ElencoAnagraficaLavoratore").Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r("Codice")), Function(r) r("Attivo").ToString)
      Assert.Equal(2, righe.Count)
      Assert.Equal("N", righe(vecchia))
      Assert.Equal("S", righe(f.codice))
      Assert.Equal("BIANCHI ANNA MARIA", archivioDB.GetAttributo("L_nome", _lav))
    End Using
  End Sub

  <Fact>
  Sub AccertamentoSiSalvaESiElenca()
    Using f As New L_Accertamento With {.codiceLavoratore = _lav}
      f.Aggiorna()
      ' Value and Checked are set together, and the list row is expected to carry exactly the
      ' expiry typed here.
      f.DateTimePickerScadenza.Value = #6/30/2027#
      f.DateTimePickerScadenza.Checked = True
      f.TextBoxTipo.Text = "Spirometria"
      f.SalvaToolStripButton.PerformClick()
      Dim r As DataRow = Elenco("ElencoAccertamentiLavoratore").Rows(0)
      Assert.Equal(f.codice, CInt(r("Codice")))
      Assert.Equal("Spirometria", r("Tipo"))
      Assert.Equal(#6/30/2027#, CDate(r("Scadenza")))
    End Using
  End Sub

  <Fact>
  Sub AnamnesiFamiliareSiSalvaESiElenca()
    Using f As New L_AnamFam With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.CheckBoxEredopatie.Checked = True
      f.ComboBoxPadre_Patologia1.Text = "Diabete"
      f.TextBoxPadre_EtaDecesso.Text = "70"
      f.SalvaToolStripButton.PerformClick()
      Dim r As DataRow = Elenco("ElencoAnamFamLavoratore").Rows(0)
      Assert.Equal(f.codice, CInt(r("Codice")))
      Assert.Equal("S", r("Eredopatie"))
      Dim rec = archivioDB.Table_LavAnamFam_Get(f.codice, True)
      Assert.Equal("Diabete", rec.padre_patologia1)
      Assert.Equal(70, rec.padre_etaDecesso)
      ' Only the father's fields were filled: his typed "70" is stored as a number, while the
      ' mother's age at death, never typed, reads back as -99.
      Assert.Equal(-99, rec.madre_etaDecesso)
    End Using
  End Sub

  <Fact>
  Sub AnamnesiFisiologicaSiSalvaESiElenca()
    Using f As New L_AnamFis With {.codiceLavoratore = _lav}
      f.Aggiorna()
      ' The group of fields for women is enabled because the fixture's worker is female.
      Assert.True(f.GroupBoxDonna.Enabled)
      f.TextBoxParto.Text = "eutocico"
      ' Index 3 of the military-service combo is expected to be stored as the code "E".
      f.ComboBoxServMilit.SelectedIndex = 3
      f.TextBoxMenarca.Text = "12"
      f.SalvaToolStripButton.PerformClick()
      Assert.Equal(f.codice, CInt(Elenco("ElencoAnamFisLavoratore").Rows(0)("Codice")))
      Dim rec = archivioDB.Table_LavAnamFis_Get(f.codice, True)
      Assert.Equal("eutocico", rec.parto)
      Assert.Equal("E", rec.servMilit)
      Assert.Equal(12, rec.menarca)
    End Using
  End Sub

  <Fact>
  Sub AnamnesiPatologicaSiSalvaESiElenca()
    Using f As New L_AnamPatRem With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.ComboBoxPatologia.Text = "Asma"
      f.CheckBoxInAtto.Checked = True
      f.DateTimePickerDataInizio.Value = #5/1/2010#
      f.DateTimePickerDataInizio.Checked = True
      f.SalvaToolStripButton.PerformClick()
      Dim r As DataRow = Elenco("ElencoAnamPatLavoratore").Rows(0)
      Assert.Equal(f.codice, CInt(r("Codice")))
      Assert.Equal("Asma", r("Patologia"))
      Assert.Equal("S", r("InAtto"))
      Assert.Equal(#5/1/2010#, CDate(r("DataInizio")))
      ' Only the start date was set, so the diagnosis date comes back as DBNull in the list.
      Assert.True(IsDBNull(r("DataDiagnosi")))
    End Using
  End Sub

  <Fact>
  Sub DiarioSiSalvaESiElenca()
    Using f As New L_Diario With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.TextBoxAutore.Text = "Dott. Verdi"
      f.TextBoxTesto.Text = "Colloquio di controllo"
      f.SalvaToolStripButton.PerformClick()
      Dim r As DataRow = Elenco("ElencoDiarioAssistLavoratore").Rows(0)
      Assert.Equal(f.codice, CInt(r("Codice")))
      Assert.Equal("Colloquio di controllo", r("Testo"))
      ' No date is typed; the entry is expected to be dated today.
      Assert.Equal(Today, CDate(r("Data")))
    End Using
  End Sub

End Class
