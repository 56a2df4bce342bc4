Imports System.Windows.Forms
Imports Sytebex
Imports Sytebex.FunzioniLoc

''' <summary>
''' Le liste di Cascata che il Sistema.mdb della build porta: goCascata apre la lista con le voci spedite, scende nei
''' sottolivelli e restituisce la scelta al chiamante. Serve un display (Xvfb).
''' </summary>
<Collection("Programma")>
Public Class CascataTests
  Implements IDisposable

  Private ReadOnly _file As String = Path.Combine(Path.GetTempPath(), "sytebex-cascata-" & Guid.NewGuid.ToString("N") & ".mdb")
  Private ReadOnly _timer As New RispostaModali(risposta:=AddressOf Rispondi)
  '''<summary>Per ogni lista che si apre, in ordine: il testo (C1) della voce da scegliere e il tasto premuto</summary>
  Private ReadOnly _scelte As New Queue(Of KeyValuePair(Of String, Keys))
  '''<summary>Le righe mostrate (C0) da ogni lista aperta</summary>
  Private ReadOnly _viste As New List(Of String())
  Private ReadOnly _gestite As New List(Of Cascata)

  Sub New()
    File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sistema.mdb"), _file)
    systemDB = New GestioneDB.DbSistema
    Assert.True(systemDB.Apri(_file))
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    systemDB.Chiudi()
    systemDB = Nothing
    File.Delete(_file)
  End Sub

  ' Ogni lista nuova, quando carica ha finito (_attivo): annota le righe, seleziona la voce attesa e preme il tasto dopo
  ' il Tick, perché un sottolivello apre un'altra lista modale. Una voce che manca chiude la lista con Esc. Le altre
  ' finestre modali sono chiuse dal timer.
  Private Function Rispondi(f As Form) As Boolean
    If TypeOf f IsNot Cascata Then Return False
    Dim c As Cascata = CType(f, Cascata)
    If c._attivo AndAlso Not _gestite.Contains(c) Then
      _gestite.Add(c)
      Dim voci As List(Of DataRowView) = c.ListBox1.Items.Cast(Of DataRowView).ToList
      _viste.Add(voci.Select(Function(v) v("C0").ToString).ToArray)
      Dim scelta As New KeyValuePair(Of String, Keys)("", Keys.Escape)
      If _scelte.Count > 0 Then scelta = _scelte.Dequeue
      Dim indice As Integer = voci.FindIndex(Function(v) v("C1").ToString = scelta.Key)
      If indice < 0 Then scelta = New KeyValuePair(Of String, Keys)("", Keys.Escape) Else c.ListBox1.SelectedIndex = indice
      c.BeginInvoke(Sub() RispostaModali.Evento(c.ListBox1, "KeyDown", New KeyEventArgs(scelta.Value)))
    End If
    Return True
  End Function

  <Fact>
  Sub ListeOffronoLeVociERestituisconoLaScelta()
    ' le alterazioni del rachide dell'esame (L_VisitaEsame.8.vb): Destra scende nella scoliosi, Invio sceglie il lato
    _scelte.Enqueue(New KeyValuePair(Of String, Keys)("Scoliosi", Keys.Right))
    _scelte.Enqueue(New KeyValuePair(Of String, Keys)("lombare destro-convessa", Keys.Enter))
    Dim res As resCascata = goCascata(TipoCascata.L, "", "4542", True)
    Assert.Equal({"Alterazioni del rachide", "Assenti", "Scoliosi", "Ipercifosi dorsale", "Iperlordosi lombare", "Rettilineizzazione"}, _viste(0))
    Assert.Equal({"Scoliosi", "dorsale destro-convessa", "dorsale sinistro-convessa", "lombare destro-convessa", "lombare sinistro-convessa"}, _viste(1))
    Assert.Equal({"0", "Scoliosi lombare destro-convessa", "45420203"}, {res.esito.ToString, res.testo, res.codice1})

    ' il comune della scheda azienda a casella vuota (Ditta.6.vb): la lista parte dalla "A"
    _scelte.Enqueue(New KeyValuePair(Of String, Keys)("Ancona", Keys.Enter))
    res = goCascata(TipoCascata.C, "", "")
    Assert.Equal({"Agrigento (AG)", "Alessandria (AL)", "Ancona (AN)", "Aosta (AO)", "Arezzo (AR)", "Asti (AT)"}, _viste(2))
    Assert.Equal({"0", "Ancona", "042002", "60121"}, {res.esito.ToString, res.testo, res.codice1, res.codice2})
  End Sub

End Class
