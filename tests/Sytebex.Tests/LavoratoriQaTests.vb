Imports Sytebex
Imports System.Windows.Forms

''' <summary>
''' Guasti trovati usando le schede del lavoratore come un utente (sotto Mono): una nuova anamnesi lavorativa si apre
''' senza errori, la scheda di un questionario mostra la sua pagina, le griglie della scheda Lavoratore tengono le
''' colonne impostate e scelgono la riga della cella cliccata, la descrizione grigia di un semaforo si modifica col doppio click, l'età di decesso dell'anamnesi
''' familiare non accetta lettere, il grafico di un'audiometria disegna i valori dell'esame. Serve un display (Xvfb) e
''' l'archivio modello Prt.wsx fatto dalla build.
''' </summary>
<Collection("Programma")>
Public Class LavoratoriQaTests
  Implements IDisposable

  Private ReadOnly _file As String = ApriArchivioProva("lavQa", "TESTLAVQA", 1)
  Private ReadOnly _lav As Integer
  Private ReadOnly _messaggi As New List(Of String)
  Private ReadOnly _disegni As New List(Of Drawing.Bitmap)
  ' InputDati (descrizione del semaforo): batte un testo di 50 caratteri e conferma; di un Grafico si tiene il disegno; ogni finestra
  ' modale (anche ExceptionMessage) è annotata e chiusa
  Private Const Descrizione As String = "Pressione arteriosa e frequenza cardiaca a riposo."
  Private ReadOnly _timer As New RispostaModali(_messaggi, Function(f)
                                                              If TypeOf f Is Grafico Then
                                                                Dim b As New Drawing.Bitmap(f.ClientSize.Width, f.ClientSize.Height)
                                                                f.DrawToBitmap(b, New Drawing.Rectangle(0, 0, b.Width, b.Height))
                                                                _disegni.Add(b)
                                                              End If
                                                              If TypeOf f IsNot InputDati Then Return False
                                                              ' battuto come dalla tastiera (WM_CHAR), così conta la lunghezza massima della casella
                                                              Dim t As TextBox = CType(f, InputDati).TextBoxTesto
                                                              For Each c As Char In Descrizione
                                                                GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {Message.Create(t.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
                                                              Next
                                                              CType(f, InputDati).ButtonOK.PerformClick()
                                                              Return True
                                                            End Function)

  Sub New()
    _lav = NuovoLavoratoreProva("NERI PAOLO", "M", #5/6/1975#)
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    ChiudiArchivioProva(_file)
  End Sub

  <Fact>
  Sub NuovaAnamnesiLavorativaSiApreESiSalva()
    Using f As New L_AnamLav With {.codiceLavoratore = _lav}
      f.Show()
      f.TextBoxAltraDitta.Text = "Officina Rossi"
      f.ComboBoxMansione.Text = "Saldatore"
      f.TextBoxEsame1.Text = "Spirometria"
      f.TextBoxEsame4.Text = "Audiometria"
      f.SalvaToolStripButton.PerformClick()
      Assert.Empty(_messaggi)
      Assert.True(f.codice > 0)
      Assert.Equal({"Spirometria", "Audiometria", "", ""}, archivioDB.Table_LavAnamLav_Get(f.codice, False).esami.Take(4))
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
      ' un click su una cella sceglie la riga che Apri e il doppio click aprono
      f.DataGridElenco_8.CurrentCell = f.DataGridElenco_8.Rows(0).Cells(1)
      Assert.Equal(1, f.DataGridElenco_8.SelectedRows.Count)
      Assert.Empty(_messaggi)
    End Using
  End Sub

  <Fact>
  Sub LaDescrizioneGrigiaDelSemaforoSiModificaESiVede()
    Using f As New Lavoratore With {.codiceLavoratore = _lav}
      f.Show()
      f.Aggiorna()
      RispostaModali.Evento(f.Label_SD_03, "DoubleClick", EventArgs.Empty)
      Assert.Equal(Descrizione, archivioDB.Table_Lav_Get(_lav, False).semaforoDescr(2))
      Assert.Equal(Descrizione, f.Label_SD_03.Text)
      Assert.Empty(_messaggi)
    End Using
  End Sub

  <Fact>
  Sub LEtaDiDecessoNonAccettaLettere()
    Using f As New L_AnamFam With {.codiceLavoratore = _lav}
      f.Show()
      Dim lettera As New KeyPressEventArgs("x"c), cifra As New KeyPressEventArgs("7"c)
      RispostaModali.Evento(f.TextBoxPadre_EtaDecesso, "KeyPress", lettera)
      RispostaModali.Evento(f.TextBoxMadre_EtaDecesso, "KeyPress", cifra)
      Assert.NotEqual("x"c, lettera.KeyChar)
      Assert.Equal("7"c, cifra.KeyChar)
    End Using
  End Sub

  <Fact>
  Sub LEtaNonContaIlCompleannoAncoraDaVenire()
    Using f As New Lavoratore With {.codiceLavoratore = NuovoLavoratoreProva("GIALLI ROSA", "F", Today.AddYears(-40).AddDays(1))}
      f.Show()
      f.Aggiorna()
      Assert.Equal("39", f.TextBoxEta.Text)
    End Using
  End Sub

  <Fact>
  Sub IlGraficoAudiometricoDisegnaIValoriDellEsame()
    ApriGraficoAudiometria(NuovaAudiometria("20"), True)
    ApriGraficoAudiometria(NuovaAudiometria("60"), True)
    Assert.Equal({"Audiometria", "Audiometria"}, _messaggi)
    Dim a As Drawing.Bitmap = _disegni(0), b As Drawing.Bitmap = _disegni(1)
    Assert.Contains(Enumerable.Range(0, a.Width * a.Height), Function(i) a.GetPixel(i Mod a.Width, i \ a.Width) <> b.GetPixel(i Mod a.Width, i \ a.Width))
  End Sub

  ' Esame "Udito" salvato con la via aerea di entrambi gli orecchi a valore dB (campi 23-33 e 35-45)
  Private Function NuovaAudiometria(valore As String) As Integer
    Dim es As New Record_Lav_Esami
    es.Reset(True)
    es.codLav = _lav : es.data = Today : es.tipo = "Udito" : es.attivo = "S"
    Dim zoom As New Record_Lav_Esami_Zoom
    zoom.Reset(True)
    zoom.tipoZoom = 1
    For i As Integer = 23 To 45
      If i <> 34 Then zoom.campo(i) = valore
    Next
    es.elencoZoom.Add(zoom)
    Return archivioDB.Table_LavEsami_Insert(es, True)
  End Function

End Class
