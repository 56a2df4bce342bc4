Imports Sytebex

''' <summary>
''' Schede del lavoratore L_Esame, L_Giudizio, L_Infortunio, L_Nota, L_Vaccinazione: il record salvato dalla scheda
''' (Salva) si legge nell'elenco della scheda Lavoratore. Selezione avanzata dell'elenco lavoratori
''' (CheckLavoratoreRispettaCriteri); senza l'add-on l'elenco non offre i criteri salvati. Serve un display (Xvfb) e l'archivio modello Prt.wsx fatto dalla build.
''' </summary>
<Collection("Programma")>
Public Class LavoratoriBTests
  Implements IDisposable

  ''' <summary>
  ''' Each test gets a fresh archive with a single male worker, which the sex criterion in the
  ''' selection test relies on.
  ''' </summary>
  Private ReadOnly _file As String = ApriArchivioProva("lavB", "TESTLAVB")
  Private ReadOnly _lav As Integer
  ' ogni finestra modale è annotata e chiusa: un messaggio inatteso fa fallire il test invece di fermarlo
  Private ReadOnly _messaggi As New List(Of String)
  Private ReadOnly _timer As New RispostaModali(_messaggi)

  Sub New()
    _lav = NuovoLavoratoreProva("VERDI LUCA", "M", #5/6/1975#)
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    ChiudiArchivioProva(_file)
    _timer.Dispose()
    Assert.Empty(_messaggi)
  End Sub

  ''' <summary>
  ''' Finds the list row with the given record code; Single fails if the code is missing or listed
  ''' twice, so row order never matters.
  ''' </summary>
  Private Function Riga(nome As String, codice As Integer) As DataRow
    Dim t As DataTable = archivioDB.GetDataTable(nome, _lav.ToString, 0, #1/1/1900#)
    Return t.Rows.Cast(Of DataRow).Single(Function(r) CInt(r("Codice")) = codice)
  End Function

  <Fact>
  Sub EsameSiSalvaESiElenca()
    Using f As New L_Esame With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.DateTimePickerData.Value = #3/15/2026#
      f.TextBoxTipo.Text = "Spirometria"
      ' Only the first result field is typed: it reads back as 98.0 in slot 0, while the untouched
      ' slot 1 holds -99.99.
      f.TextBoxRisultato_1.Text = "98"
      f.CheckBoxNellaNorma.Checked = True
      f.TextBoxConclusioni_1.Text = "Nessuna alterazione"
      f.SalvaToolStripButton.PerformClick()
      Assert.True(f.codice > 0)
      Dim r As DataRow = Riga("ElencoEsamiLavoratore", f.codice)
      Assert.Equal("Spirometria", r("Tipo"))
      Assert.Equal("S", r("NellaNorma"))
      Assert.Equal("Nessuna alterazione", r("Conclusioni1"))
      Assert.Equal(#3/15/2026#, CDate(r("Data")))
      Dim rec = archivioDB.Table_LavEsami_Get(f.codice, True)
      Assert.Equal(98.0, rec.risultato(0))
      Assert.Equal(-99.99, rec.risultato(1))
    End Using
  End Sub

  <Fact>
  Sub GiudizioSiSalvaESiElenca()
    Using f As New L_Giudizio With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.DateTimePickerData.Value = #4/1/2026#
      ' Nessuna esposizione: non serve alcun giudizio codificato
      f.RadioButtonRischi_5.Checked = True
      ' The first checkbox of other risks is expected in slot 0 of altriRischi as "S", and radio
      ' button 5 as tipoRischio 5.
      f.CheckBoxAltriRischi_1.Checked = True
      f.ComboBoxMansLimitazioni.Text = "Evitare carichi oltre 10 kg"
      f.SalvaToolStripButton.PerformClick()
      Assert.True(f.codice > 0)
      Assert.Equal(#4/1/2026#, CDate(Riga("ElencoGiudiziLavoratore", f.codice)("Data")))
      Dim rec = archivioDB.Table_LavGiudizi_Get(f.codice, False)
      Assert.Equal(5S, rec.tipoRischio)
      Assert.Equal("S", rec.altriRischi(0))
      Assert.Equal("Evitare carichi oltre 10 kg", rec.mansLimitazioni)
    End Using
  End Sub

  <Fact>
  Sub InfortunioSiSalvaESiElenca()
    Using f As New L_Infortunio With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.DateTimePickerData.Value = #2/10/2025#
      ' Segnalato is never set in the form and is expected to be saved as "N".
      f.TextBoxTipo.Text = "Infortunio sul lavoro"
      f.ComboBoxTipoDanno1.Text = "Frattura"
      f.TextBoxGradoInvalidita.Text = "5"
      f.SalvaToolStripButton.PerformClick()
      Dim r As DataRow = Riga("ElencoInfortuniLavoratore", f.codice)
      Assert.Equal("Infortunio sul lavoro", r("Tipo"))
      Dim rec = archivioDB.Table_LavInfortuni_Get(f.codice, False)
      Assert.Equal("Frattura", rec.tipoDanno1)
      Assert.Equal(5, rec.gradoInvalidita)
      Assert.Equal("N", rec.segnalato)
    End Using
  End Sub

  <Fact>
  Sub NotaSiSalvaESiElenca()
    Using f As New L_Nota With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.TextBoxTesto.Text = "Richiamare a settembre"
      f.SalvaToolStripButton.PerformClick()
      Dim r As DataRow = Riga("ElencoNoteLavoratore", f.codice)
      ' As on the other sheets, a note saved from the form is listed as active.
      Assert.Equal("S", r("Attivo"))
      Assert.Equal("Richiamare a settembre", archivioDB.Table_LavNote_Get(f.codice, False).testo)
    End Using
  End Sub

  <Fact>
  Sub VaccinazioneSiSalvaESiElenca()
    Using f As New L_Vaccinazione With {.codiceLavoratore = _lav}
      f.Aggiorna()
      f.TextBoxTipo.Text = "Antitetanica"
      ' Only the first dose date is set; slot 1 of data is never filled and is expected to hold
      ' the default date asserted below.
      f.DateTimePickerData_1.Value = #1/20/2026#
      f.DateTimePickerData_1.Checked = True
      f.ComboBoxRisposta.Text = "Positiva"
      f.SalvaToolStripButton.PerformClick()
      Dim r As DataRow = Riga("ElencoVaccinazioniLavoratore", f.codice)
      Assert.Equal("Antitetanica", r("Tipo"))
      Assert.Equal("Positiva", r("Risposta"))
      Assert.Equal(#1/20/2026#, CDate(r("Data_1")))
      Assert.Equal(#1/1/1900#, archivioDB.Table_LavVaccinazioni_Get(f.codice, False).data(1))
    End Using
  End Sub

  <Fact>
  Sub SelezioneAvanzataTrovaSoloChiRispettaICriteri()
    Dim altra As Integer = NuovoLavoratoreProva("NERI PAOLA", "F", #5/6/1975#)
    Dim criterio As New Record_SelezioneCriteri
    criterio.Reset(False)
    ' The single criterion is sex equal to "M": the fixture's male worker meets it and the female
    ' worker added here does not.
    criterio.riga = TipoCriterioSel.anagraf_sesso
    criterio.valore = "M"
    Dim criteri As New List(Of Record_SelezioneCriteri) From {criterio}
    Assert.True(archivioDB.CheckLavoratoreRispettaCriteri(_lav, criteri))
    Assert.False(archivioDB.CheckLavoratoreRispettaCriteri(altra, criteri))
    ' I criteri salvati nell'archivio si rileggono uguali
    Dim cod As Integer = archivioDB.Table_SelezioneCriteri_Save(criteri, True)
    Assert.False(archivioDB.CheckLavoratoreRispettaCriteri(altra, archivioDB.Table_SelezioneCriteri_Get(cod)))
    ' L'elenco lavoratori cerca per nome
    Dim elenco As DataTable = archivioDB.GetDataTable("ElencoLavoratori", "NERI", 0, #1/1/1900#)
    Assert.Equal(altra, CInt(elenco.Rows.Cast(Of DataRow).Single()("Codice")))
    ' La pressione sistolica scritta nella selezione si confronta con la massima della visita (130/80)
    Dim visita As New Record_Lav_Visite
    visita.Reset(True)
    visita.codLav = _lav : visita.data = #3/10/2025# : visita.tipo = "PERIODICA" : visita.attivo = "S"
    ' Worked case: the form's minimum of 120 is compared with the visit's maximum pressure of 130,
    ' and since 130 >= 120 the worker passes.
    visita.pressMax = 130 : visita.pressMin = 80
    Assert.True(archivioDB.Table_LavVisite_Insert(visita, True) > 0)
    Using f As New SelezioneLavoratori
      f.Show()
      f.MaskedTextBox_9_pressSist_min.Text = "120"
      ' SalvaEsci leaves the criteria it built in _extElencoSelezioneCriteri, which is then both
      ' checked against the worker and turned into its text description.
      f.SalvaEsciToolStripButton.PerformClick()
      Assert.True(archivioDB.CheckLavoratoreRispettaCriteri(_lav, f._extElencoSelezioneCriteri))
      Assert.Contains("Pressione sistolica >= 120", archivioDB.GetDescrizioneSelezioneCriteri(f._extElencoSelezioneCriteri))
    End Using
  End Sub

  <Fact>
  Sub SenzaAddOnLElencoLavoratoriNonSalvaICriteri()
    Using f As New ElencoLavoratori
      f.Show()
      ' la ricerca e la selezione avanzata restano; salvare, caricare ed eliminare i criteri è dell'add-on
      Assert.True(f.ButtonCerca.Visible And f.ToolStripButtonCriteri.Available)
      Assert.False(f.ToolStripComboBoxCriteri.Available Or f.ToolStripButtonCriteriSalva.Available Or f.ToolStripButtonCriteriElimina.Available)
    End Using
  End Sub

End Class
