Imports Sytebex

''' <summary>
''' Schede dell'azienda (D_Nota, D_Gruppo, D_Sopralluogo, D_Mansione), Tariffa, gli elenchi di ElencoGen, Struttura e
''' Programmazione su un archivio nuovo: azienda "ACME SPA" con il reparto "SALDATURA". Serve un display (Xvfb) e
''' l'archivio modello Prt.wsx fatto dalla build.
''' </summary>
<Collection("Programma")>
Public Class DitteTests
  Implements IDisposable

  ''' <summary>
  ''' xUnit creates a new class instance for every test, so each test opens its own archive file
  ''' here and closes it in Dispose; lists read through Elenco and ElencoGen therefore start empty
  ''' apart from what the constructor and the test itself insert.
  ''' </summary>
  Private ReadOnly _file As String = ApriArchivioProva("ditte", "TESTDITTE")
  Private ReadOnly _ditta As Integer
  Private ReadOnly _reparto As Integer
  ' ogni finestra modale è annotata e chiusa: un messaggio inatteso fa fallire il test invece di fermarlo
  Private ReadOnly _messaggi As New List(Of String)
  Private ReadOnly _timer As New RispostaModali(_messaggi)

  ''' <summary>
  ''' Builds a two-level hierarchy before every test: the company at level 1 with codPadre 0, then
  ''' the department at level 2 whose codPadre is the company code just returned; the timer starts
  ''' only after both inserts.
  ''' </summary>
  Sub New()
    _ditta = NuovaDitta("ACME SPA", 0, 1)
    _reparto = NuovaDitta("SALDATURA", _ditta, 2)
    _timer.Start()
  End Sub

  ''' <summary>
  ''' The archive is closed and the timer disposed before Assert.Empty, so a failure caused by a
  ''' recorded message still leaves no archive open and no timer running for the next test.
  ''' </summary>
  Sub Dispose() Implements IDisposable.Dispose
    ChiudiArchivioProva(_file)
    _timer.Dispose()
    Assert.Empty(_messaggi)
  End Sub

  ''' <summary>
  ''' Inserts an active Ditte record stamped with today's date and returns its code; the assertion
  ''' stops the setup at once if the insert does not return a positive code.
  ''' </summary>
  Private Function NuovaDitta(nome As String, padre As Integer, livello As Integer) As Integer
    Dim rec As New Record_Ditte
    rec.Reset(True)
    rec.ragSoc = nome : rec.codPadre = padre : rec.livello = livello : rec.attivo = "S" : rec.mod_data = Now.Date
    Dim cod As Integer = archivioDB.Table_Ditte_Insert(rec, True)
    Assert.True(cod > 0)
    Return cod
  End Function

  ''' <summary>Un lavoratore con la storia lavorativa nel reparto (l'esame del protocollo ogni 12 mesi)</summary>
  Private Function NuovoLavoratore(nome As String, Optional esame As String = "Visita medica") As Integer
    ' The work history ties the worker to the department, not to the company, with a single
    ' protocol exam in slot 0 every 12 months; the Programmazione tests derive the next due date
    ' from that period.
    Dim lav As Integer = NuovoLavoratoreProva(nome, "M", #3/4/1980#)
    Dim storia As New Record_Lav_AnamLav
    storia.Reset(True)
    storia.codLav = lav : storia.codDitta = _reparto : storia.mansione = "Saldatore" : storia.inizio = #1/1/2020# : storia.attivo = "S"
    storia.esami(0) = esame : storia.periodi(0) = 12
    Assert.True(archivioDB.Table_LavAnamLav_Insert(storia, True) > 0)
    Return lav
  End Function

  ''' <summary>
  ''' Reads a named list for the company, whose code GetDataTable takes as text; the last two
  ''' arguments stay the same in every call in these tests.
  ''' </summary>
  Private Function Elenco(nome As String) As DataTable
    Return archivioDB.GetDataTable(nome, _ditta.ToString, 0, #1/1/1900#)
  End Function

  ''' <summary>
  ''' The list is limited to the company (tipoCodici "D") over the 365 days up to today, so anything
  ''' dated today falls inside it; the form is disposed as soon as CaricaDati has returned its
  ''' table.
  ''' </summary>
  Private Function ElencoGen(tipo As String, Optional subTipo As String = "") As DataTable
    Using f As New ElencoGen With {.tipoElenco = tipo, .subTipo = subTipo, .tipoCodici = "D", .dataInizio = Now.Date.AddDays(-365), .dataFine = Now.Date}
      f.elencoCodici.Add(_ditta)
      Return f.CaricaDati()
    End Using
  End Function

  <Fact>
  Sub NotaGruppoESopralluogoSiSalvanoESiElencano()
    ' Each sheet gets only codiceDitta and Aggiorna before typing, then Salva; the code in
    ' f.codice must match the first row of the company's list, which holds because the archive is
    ' fresh for this test.
    Using f As New D_Nota With {.codiceDitta = _ditta}
      f.Aggiorna()
      f.TextBoxTesto.Text = "Rinnovo DVR a marzo"
      f.SalvaToolStripButton.PerformClick()
      Assert.Equal(f.codice, CInt(Elenco("ElencoNoteDitta").Rows(0)("Codice")))
      Assert.Equal("Rinnovo DVR a marzo", archivioDB.Table_DitteNote_Get(f.codice, False).testo)
    End Using
    Using f As New D_Gruppo With {.codiceDitta = _ditta}
      f.Aggiorna()
      f.TextBoxGruppo.Text = "Turno notte"
      ' The checks below expect every typed field to survive the round trip: the period text "6"
      ' comes back as the number 6, and TextBoxEsame2 lands in slot 1 of esami.
      f.DateTimePickerDataInizio.Value = #2/1/2026#
      f.MaskedTextBoxPeriodo.Text = "6"
      f.TextBoxEsame2.Text = "Spirometria"
      f.SalvaToolStripButton.PerformClick()
      Assert.Equal(f.codice, CInt(Elenco("ElencoGruppiDitta").Rows(0)("Codice")))
      Dim rec = archivioDB.Table_DitteGruppi_Get(f.codice, False)
      Assert.Equal({"Turno notte", "Spirometria"}, {rec.gruppo, rec.esami(1)})
      Assert.Equal(6, rec.periodo)
      Assert.Equal(#2/1/2026#, rec.dataInizio)
    End Using
    Using f As New D_Sopralluogo With {.codiceDitta = _ditta}
      f.Aggiorna()
      ' Dated today, the inspection falls inside the window ElencoGen uses, which is why the
      ' "Prestazioni" list for subtype "S" counts exactly one row.
      f.DateTimePickerDataVisita.Value = Now.Date
      f.TextBoxReparto1.Text = "Saldatura"
      f.TextBoxOsserva1.Text = "Aspirazione fumi da rivedere"
      f.SalvaToolStripButton.PerformClick()
      Assert.Equal(f.codice, CInt(Elenco("ElencoSopralluoghiDitta").Rows(0)("Codice")))
      Assert.Equal("Aspirazione fumi da rivedere", archivioDB.Table_DitteSopralluoghi_Get(f.codice, False).osserva(0))
    End Using
    ' Il sopralluogo è una prestazione dell'azienda nel periodo
    Assert.Equal(1, ElencoGen("Prestazioni", "S").Rows.Count)
  End Sub

  <Fact>
  Sub MansioneModificataTieneRischiEProtocollo()
    ' The job is written straight to the archive with one risk in elencoRischi, so the form only
    ' has to load it, edit it and save it.
    Dim rec As New Record_Ditte_Mansioni
    rec.Reset(True)
    rec.codDitta = _ditta : rec.mansione = "Saldatore" : rec.attivo = "S"
    rec.esami(0) = "Visita medica" : rec.periodi(0) = 12
    Dim rischio As New Record_Rischi
    rischio.Reset(True)
    rischio.tipo = "D" : rischio.rischio = "Fumi di saldatura"
    rec.elencoRischi.Add(rischio)
    Dim vecchia As Integer = archivioDB.Table_DitteMansioni_Insert(rec, True)
    Assert.True(vecchia > 0)

    Using f As New D_Mansione With {.codice = vecchia}
      f.Aggiorna()
      Assert.Equal("Saldatore", f.TextBoxMansione.Text)
      ' Modifica before editing makes Salva write a new record instead of overwriting the old one:
      ' f.codice changes, the old code stays listed with Attivo "N" and the new one with "S", and
      ' the risk is carried into the new version although the form never touched it.
      f.mnuDocumento_Modifica.PerformClick()
      f.TextBoxMansione.Text = "Saldatore a filo"
      f.MaskedTextBoxMesi1.Text = "24"
      f.SalvaToolStripButton.PerformClick()
      Assert.NotEqual(vecchia, f.codice)
      Dim nuova = archivioDB.Table_DitteMansioni_Get(f.codice, False)
      Assert.Equal("Saldatore a filo", nuova.mansione)
      Assert.Equal(24, nuova.periodi(0))
      Assert.Equal("Fumi di saldatura", nuova.elencoRischi.Single.rischio)
      ' ToDictionary throws if a code appears twice, so this also checks that each version is
      ' listed only once.
      Dim righe = Elenco("ElencoMansioniDitta").Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r("Codice")), Function(r) r("Attivo").ToString)
      Assert.Equal("N", righe(vecchia))
      Assert.Equal("S", righe(f.codice))
    End Using
  End Sub

  <Fact>
  Sub TariffaSalvataEdElencata()
    Using f As New Tariffa
      f.Aggiorna()
      ' With no code set, Aggiorna prepares a new tariff; the last assertion reads back the first
      ' entry of the service combo under the service code "E".
      f.ComboBoxPrestazione.SelectedIndex = 0
      f.TextBoxTipo.Text = "Audiometria"
      f.TextBoxTariffa.Text = "25"
      f.SalvaToolStripButton.PerformClick()
      Assert.True(f.codice > 0)
    End Using
    ' Single fails unless exactly one tariff is listed, which holds on the fresh archive holding
    ' only the one just saved.
    Dim r As DataRow = ElencoGen("Tariffe").Rows.Cast(Of DataRow).Single
    Assert.Equal("Audiometria", r("Descrizione"))
    ' The text "25" typed in the form is expected back as the Single 25 in two places: the Tariffa
    ' column of the list and GetTariffaPrestazione.
    Assert.Equal(25.0F, CSng(r("Tariffa")))
    Assert.Equal(25.0F, archivioDB.GetTariffaPrestazione("E", "Audiometria"))
  End Sub

  <Fact>
  Sub ElencoGenMostraRigheDiOgniTipo()
    ' The attachment record holds only a description and a file name; nothing here reads or writes
    ' the file itself.
    Dim all As New Record_Ditte_Allegati
    all.Reset(True)
    all.codDitta = _ditta : all.descrizione = "DVR" : all.nomeFile = "/tmp/dvr.pdf" : all.attivo = "S"
    Assert.True(archivioDB.Table_DitteAllegati_Insert(all, True) > 0)
    Assert.Equal("DVR", ElencoGen("Allegati_Ditta").Rows(0)("Descrizione"))

    Dim txt As New Record_File
    ' Unlike the other records, this one is prepared with Reset(False) and its codice, tipo and
    ' valore are set by hand; Table_File_Save is expected to report one saved record.
    txt.Reset(False)
    txt.codice = "COMMENTO" : txt.tipo = "TXT" : txt.valore = "Nulla da segnalare"
    Assert.Equal(1, archivioDB.Table_File_Save(New List(Of Record_File) From {txt}, True))
    ' Select picks the row by its code, so the assertion depends neither on row order nor on any
    ' other TXT rows in the list.
    Assert.Equal("Nulla da segnalare", ElencoGen("TXT").Select("Codice = 'COMMENTO'")(0)("Valore"))

    ' Checked with >= rather than an exact count, so the assertion holds however many entries the
    ' earlier inserts have logged.
    Assert.True(ElencoGen("LogModifiche").Rows.Count >= 2)

    ' NDN: il testo scritto nella finestra è il default letto dalle stampe
    Using f As New ElencoGen With {.tipoElenco = "NDN"}
      f.Show()
      ' Clearing the selection first leaves row 0 as the only selected row for ButtonSalvaValore;
      ' that row's Rif1 and Rif2 cells are then the keys used to read the record back from the
      ' archive, and the grid cell is checked as well.
      f.DataGridElenco.ClearSelection()
      f.DataGridElenco.Rows(0).Selected = True
      f.TextBoxValore.Text = "nei limiti"
      f.ButtonSalvaValore.PerformClick()
      Dim rif1 As String = f.DataGridElenco.Rows(0).Cells("Rif1").Value.ToString
      Dim rif2 As String = f.DataGridElenco.Rows(0).Cells("Rif2").Value.ToString
      Assert.Equal("nei limiti", archivioDB.Table_File_Get("", "NDN", -99, rif1, rif2).Single.valore)
      Assert.Equal("nei limiti", f.DataGridElenco.Rows(0).Cells("Valore").Value)
    End Using
  End Sub

  <Fact>
  Sub StrutturaMostraAziendaRepartoELavoratore()
    NuovoLavoratore("ROSSI MARIO")
    Using f As New Struttura
      f.Show()
      ' Single fails if anything besides the company shows at the root, for example the
      ' department; each level is expanded before its children are read.
      Dim azienda As System.Windows.Forms.TreeNode = f.TreeViewStruttura.Nodes.Cast(Of System.Windows.Forms.TreeNode).Single
      Assert.Equal("ACME SPA", azienda.Text)
      azienda.Expand()
      Dim reparto As System.Windows.Forms.TreeNode = azienda.Nodes.Cast(Of System.Windows.Forms.TreeNode).Single
      Assert.Equal("SALDATURA", reparto.Text)
      reparto.Expand()
      ' A worker node is recognised by the String array in its Tag, whose first element is "L".
      Assert.Equal({"L", "ROSSI MARIO"}, {CType(reparto.Nodes(0).Tag, String())(0), reparto.Nodes(0).Text})
    End Using
  End Sub

  <Fact>
  Sub ProgrammazioneSegnalaLaVisitaScaduta()
    ' Worked case: the required check expired a month ago and the last periodic visit was two
    ' months ago, so the single row is expected to be of kind "past", with the visit date as
    ' DataLast, the expiry as DataNext and a LightSalmon background.
    Dim lav As Integer = NuovoLavoratore("VERDI LUCA")
    Dim acc As New Record_Lav_AccertRichiesti
    acc.Reset(True)
    acc.codLav = lav : acc.tipo = "Visita medica" : acc.scadenza = Now.Date.AddMonths(-1) : acc.attivo = "S"
    Assert.True(archivioDB.Table_LavAccertRichiesti_Insert(acc, True) > 0)
    Dim visita As New Record_Lav_Visite
    visita.Reset(True)
    visita.codLav = lav : visita.data = Now.Date.AddMonths(-2) : visita.tipo = "PERIODICA" : visita.attivo = "S"
    Assert.True(archivioDB.Table_LavVisite_Insert(visita, True) > 0)
    ' Come ApriProgrammazione("D") dal reparto
    Dim lavoratori = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", New List(Of Integer) From {_reparto}, #1/1/1900#, #1/1/1900#, "", False)
    ' The worker is found from the department, where NuovoLavoratore recorded the work history,
    ' and is the only one listed.
    Assert.Equal({lav}, lavoratori)
    Using f As New Programmazione With {.elencoLavoratori = lavoratori}
      f.Show()
      Dim riga As System.Windows.Forms.DataGridViewRow = f.DataGridElenco.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Single
      Assert.Equal("past", riga.Cells("TipoScadenza").Value)
      Assert.Equal(Now.Date.AddMonths(-2), CDate(riga.Cells("DataLast").Value))
      Assert.Equal(Now.Date.AddMonths(-1), CDate(riga.Cells("DataNext").Value))
      Assert.Equal(System.Drawing.Color.LightSalmon, riga.DefaultCellStyle.BackColor)
    End Using
  End Sub

  <Fact>
  Sub ProgrammazioneElencaLEsameDelProtocolloConAziendaEMansione()
    Dim lav As Integer = NuovoLavoratore("BIANCHI ANNA", "Audiometria")
    Dim visita As New Record_Lav_Visite
    visita.Reset(True)
    visita.codLav = lav : visita.data = #3/10/2025# : visita.tipo = "PERIODICA" : visita.attivo = "S"
    Assert.True(archivioDB.Table_LavVisite_Insert(visita, True) > 0)
    Dim esame As New Record_Lav_Esami
    esame.Reset(True)
    esame.codLav = lav : esame.data = #3/10/2025# : esame.tipo = "Audiometria" : esame.attivo = "S"
    Assert.True(archivioDB.Table_LavEsami_Insert(esame, True) > 0)
    Using f As New Programmazione With {.elencoLavoratori = New List(Of Integer) From {lav}}
      f.Show()
      ' DataTable.Select compares strings without regard to case by default, so the lowercase
      ' filter still finds the Audiometria row.
      Dim r As DataRow = CType(f.DataGridElenco.DataSource, DataTable).Select("Accertamento = 'audiometria'").Single
      Assert.Equal({"SALDATURA", "Saldatore"}, {r("DittaReparto").ToString, r("Mansione").ToString})
      Assert.Equal(#3/10/2025#, CDate(r("DataLast")))
      ' DataNext is the last exam date moved forward by the 12-month period NuovoLavoratore stored
      ' for this exam.
      Assert.Equal(#3/10/2026#, CDate(r("DataNext")))
    End Using
  End Sub

End Class
