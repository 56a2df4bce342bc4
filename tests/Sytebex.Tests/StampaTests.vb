Imports Sytebex
Imports System.Reflection

''' <summary>
''' Stampe attraverso la routine di stampa del programma (stampa → riempiTab_* → systemDB.Table_Stampa_Insert → eseguiStampa),
''' una per tipo di report: testata e righe salvate in TestataGen/RigheGen di Sistema.mdb contengono i dati del record fatto
''' nel test, e l'anteprima (Stampe) riceve l'ID della stampa. Serve un display (Xvfb) e l'archivio modello Prt.wsx.
''' </summary>
<Collection("Programma")>
Public Class StampaTests
  Implements IDisposable

  ''' <summary>
  ''' Field initializers run before the constructor, so the archive is already open when the
  ''' constructor inserts the worker.
  ''' </summary>
  Private ReadOnly _file As String = ApriArchivioProva("stampa", "TESTSTAMPA")
  Private ReadOnly _lav As Integer
  ' ogni finestra modale è annotata e chiusa: un messaggio inatteso fa fallire il test invece di fermarlo
  Private ReadOnly _messaggi As New List(Of String)
  Private ReadOnly _timer As New RispostaModali(_messaggi)

  Sub New()
    _lav = NuovoLavoratoreProva("VERDI LUCA", "M", #3/4/1980#)
    _timer.Start()
  End Sub

  ''' <summary>
  ''' The default MainMenu instance, created on first access. Each print preview opens as one of its
  ''' MDI children.
  ''' </summary>
  Private ReadOnly Property Menu As MainMenu
    Get
      Return Global.Sytebex.My.MyProject.Forms.MainMenu
    End Get
  End Property

  Sub Dispose() Implements IDisposable.Dispose
    ' Preview windows are closed before the archive closes, and before the message check that ends
    ' the test.
    For Each f As System.Windows.Forms.Form In Menu.MdiChildren
      f.Close()
    Next
    ChiudiArchivioProva(_file)
    _timer.Dispose()
    ' This check comes after cleanup, so any unexpected window seen during the test fails it at
    ' teardown.
    Assert.Empty(_messaggi)
  End Sub

  ''' <summary>Stampa in anteprima con stampa() del programma; ritorna l'ID che l'anteprima ha ricevuto.</summary>
  Private Function Stampa(tipo As FunzioniStampa.TipoStampa, codice As Integer, Optional testo1 As String = "", Optional testo2 As String = "", Optional codici As List(Of Integer) = Nothing) As Integer
    ' Children are counted before printing so that IdAnteprima can require exactly one new window.
    Dim prima As Integer = Menu.MdiChildren.Length
    ' stampa is a non-public Shared method called with twelve arguments in parameter order. Only
    ' the type, code, the two texts and the code list change between tests.
    GetType(FunzioniStampa).GetMethod("stampa", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing,
      New Object() {tipo, codice, 0, True, False, testo1, testo2, #1/1/1900#, #1/1/1900#, Nothing, codici, False})
    Return IdAnteprima(prima)
  End Function

  Private Function NuovaDitta() As Integer
    Dim d As New Record_Ditte
    d.Reset(True)
    d.ragSoc = "ACME SPA" : d.s_comune = "MILANO" : d.s_provincia = "MI" : d.datoreLav_nome = "NERI PAOLO"
    Dim codice As Integer = archivioDB.Table_Ditte_Insert(d)
    Assert.True(codice > 0)
    Return codice
  End Function

  Private Function IdAnteprima(prima As Integer) As Integer
    Assert.Equal(prima + 1, Menu.MdiChildren.Length)
    Dim viewer As Stampe = CType(Menu.MdiChildren.Last, Stampe)
    ' The formula must start with "({TestataGen.ID}=" followed by digits and ")". For example,
    ' "({TestataGen.ID}=42)" gives 42.
    Dim m = System.Text.RegularExpressions.Regex.Match(viewer.ReportViewer.ViewTimeSelectionFormula, "^\(\{TestataGen\.ID\}=(\d+)\)")
    Assert.True(m.Success)
    Return CInt(m.Groups(1).Value)
  End Function

  ''' <summary>Testata e righe salvate della stampa, come le legge il report (Sistema.mdb della cartella del programma).</summary>
  Private Function Salvata(id As Integer) As (Testata As DataRow, Righe As String)
    Dim db As New Database
    ' A separate connection to the Sistema.mdb in the test's base directory, so the rows are read
    ' back the way the report reads them.
    Assert.True(db.Apri(Database.DbType.MsAccess, "Provider=Microsoft.Jet.Oledb.4.0;Data Source=" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sistema.mdb")))
    Try
      Dim tes As DataTable = db.GetDataTable("SELECT * FROM TestataGen WHERE ID = " & id)
      Assert.Equal(1, tes.Rows.Count)
      ' Rows are sorted by Gruppo and then Riga so the joined text comes out in a fixed order.
      Dim righe = db.GetDataTable("SELECT * FROM RigheGen WHERE Testata = " & id & " ORDER BY Gruppo, Riga").Rows.Cast(Of DataRow)
      ' Columns are joined with "|" and rows with a line feed. A search for "|text|" therefore
      ' matches one whole inner column value.
      Return (tes.Rows(0), String.Join(vbLf, righe.Select(Function(r) String.Join("|", r.ItemArray))))
    Finally
      ' Closed in Finally, so the connection is released even when an assertion inside fails.
      db.Chiudi()
    End Try
  End Function

  <Fact>
  Sub CertificatoDiIdoneita()
    Dim g As New Record_Lav_Giudizi
    g.Reset(True)
    g.codLav = _lav : g.data = #5/6/2026# : g.mansGiudizio = "IDONEO CON LIMITAZIONI" : g.mansLimitazioni = "NO CARICHI PESANTI" : g.attivo = "S"
    Assert.True(archivioDB.Table_LavGiudizi_Insert(g) > 0)
    ' un protocollo di dodici esami li stampa tutti
    Dim a As New Record_Lav_AnamLav
    a.Reset(True)
    a.codLav = _lav : a.inizio = #1/1/2020# : a.descrDitta = "ACME SPA" : a.mansione = "MAGAZZINIERE" : a.attivo = "S"
    ' Twelve entries, indexes 0 to 11, each named "ESAME n" with period 12. The last one must
    ' print as "ESAME 12 (12)", which proves none are cut off.
    For i As Integer = 0 To 11
      a.esami(i) = "ESAME " & (i + 1) : a.periodi(i) = 12
    Next
    Assert.True(archivioDB.Table_LavAnamLav_Insert(a) > 0)
    ' The two texts are passed as dates, and the second one is expected in the rows.
    Dim s = Salvata(Stampa(FunzioniStampa.TipoStampa.lav_certificato, _lav, "01/07/2026", "02/07/2026"))
    Assert.Equal("101", s.Testata("DocKey_1"))
    Assert.Equal("certId.rpt", s.Testata("DocKey_2"))
    Assert.Equal("VERDI LUCA", s.Testata("DocKey_7"))
    Assert.Contains("VERDI LUCA (M)", s.Righe)
    Assert.Contains("IDONEO CON LIMITAZIONI", s.Righe)
    Assert.Contains("NO CARICHI PESANTI", s.Righe)
    Assert.Contains("02/07/2026", s.Righe)
    Assert.Contains("ESAME 12 (12)", s.Righe)
  End Sub

  <Theory>
  <InlineData(107, "cartSan.rpt", "VERDI LUCA")>
  <InlineData(103, "docSan.rpt", "")>
  Sub DocumentiDelLavoratore(tipo As Short, report As String, nomeTestata As String)
    Dim v As New Record_Lav_Visite
    v.Reset(True)
    v.codLav = _lav : v.data = #5/6/2026# : v.tipo = "PERIODICA" : v.motivo = "CONTROLLO ANNUALE" : v.peso = 81 : v.attivo = "S"
    Assert.True(archivioDB.Table_LavVisite_Insert(v) > 0)
    Dim s = Salvata(Stampa(CType(tipo, FunzioniStampa.TipoStampa), _lav))
    Assert.Equal(report, s.Testata("DocKey_2"))
    Assert.Equal(_lav.ToString, s.Testata("DocKey_6"))
    Assert.Equal(nomeTestata, s.Testata("Testo6").ToString)
    Assert.Contains("VERDI LUCA", s.Righe)
  End Sub

  <Fact>
  Sub VisitaConIrradiazioneInternaESenzaEtaDellaMenopausa()
    ' A female worker whose physiological history has a menarche age but no menopause age, so the
    ' rows must leave out the menopause line.
    Dim lav As Integer = NuovoLavoratoreProva("BIANCHI ANNA", "F", #3/4/1980#)
    Dim f As New Record_Lav_AnamFis
    f.Reset(True)
    f.codLav = lav : f.menarca = 12 : f.attivo = "S"
    Assert.True(archivioDB.Table_LavAnamFis_Insert(f) > 0)
    Dim v As New Record_Lav_Visite
    v.Reset(True)
    ' ri(0) set to "1" is expected to print as "Irradiazione interna".
    v.codLav = lav : v.data = #5/6/2026# : v.tipo = "PRIMA VISITA" : v.tipoRischio = 0 : v.ri(0) = "1" : v.attivo = "S"
    ' The code returned by the insert is passed straight on as the code to print.
    Dim s = Salvata(Stampa(FunzioniStampa.TipoStampa.lav_visita, archivioDB.Table_LavVisite_Insert(v)))
    Assert.Contains("|Irradiazione interna|", s.Righe)
    Assert.Contains("Età del Menarca [Anni] 12", s.Righe)
    Assert.DoesNotContain("Menopausa [Anni]", s.Righe)
  End Sub

  <Theory>
  <InlineData(204, "A", "regEspostiA.rpt")>
  <InlineData(204, "B", "regEspostiB.rpt")>
  <InlineData(205, "", "regEspostiC.rpt")>
  Sub RegistroEsposti(tipo As Short, parte As String, report As String)
    Dim ditta As Integer = NuovaDitta()
    Dim s = Salvata(Stampa(CType(tipo, FunzioniStampa.TipoStampa), ditta, parte))
    Assert.Equal(report, s.Testata("DocKey_2"))
    Assert.Equal(ditta.ToString, s.Testata("DocKey_8"))
    Assert.Equal("ACME SPA", s.Testata("Testo1"))
    Assert.Equal("NERI PAOLO", s.Testata("Testo20"))
  End Sub

  <Fact>
  Sub ElencoEsposti()
    ' Code 0 is passed, and the firm to list goes through the code list. The first text "RUMORE"
    ' is expected inside Testo2.
    Dim s = Salvata(Stampa(FunzioniStampa.TipoStampa.ditta_registroEsposti_Elenco, 0, "RUMORE", "", New List(Of Integer)({NuovaDitta()})))
    Assert.Equal("esposti.rpt", s.Testata("DocKey_2"))
    Assert.Contains("RUMORE", s.Testata("Testo2").ToString)
    Assert.Contains("ACME SPA", s.Righe)
    ' The rows join the firm's comune and provincia with " - ".
    Assert.Contains("MILANO - MI", s.Righe)
  End Sub

  <Fact>
  Sub Programmazione()
    Dim p As New FunzioniLoc.Record_Programmazione_Tes
    p.Reset(True)
    p.titolo = "Anno 2027"
    Dim r As New FunzioniLoc.Record_Programmazione_Det
    r.Reset(True)
    r.codDitta = 1 : r.dittaReparto = "ACME SPA" : r.codLav = _lav : r.nome = "VERDI LUCA" : r.accertamento = "SPIROMETRIA" : r.dataNext = #3/1/2027#
    p.elencoRighe.Add(r)
    Dim prima As Integer = Menu.MdiChildren.Length
    ' stampaProgrammazione is public and prints straight from the in-memory record, so the child
    ' count is taken here, and not by Stampa.
    FunzioniStampa.stampaProgrammazione(p, False)
    Dim s = Salvata(IdAnteprima(prima))
    Assert.Equal("progr.rpt", s.Testata("DocKey_2"))
    Assert.Equal("Anno 2027", s.Testata("Testo2"))
    Assert.Contains("|ACME SPA|", s.Righe)
    Assert.Contains("|VERDI LUCA|", s.Righe)
    Assert.Contains("|SPIROMETRIA|", s.Righe)
  End Sub

  <Fact>
  Sub VaccinazioneSenzaPrimaDoseTitolaConLaDoseFatta()
    Dim v As New Record_Lav_Vaccinazioni
    v.Reset(True)
    ' Only the dose date at index 1 is set. The title must take its year and must not contain
    ' 1900.
    v.codLav = _lav : v.tipo = "ANTITETANICA" : v.data(1) = #2/10/2026# : v.attivo = "S"
    Dim codice As Integer = archivioDB.Table_LavVaccinazioni_Insert(v)
    Assert.True(codice > 0)
    Dim titolo As String = Salvata(Stampa(FunzioniStampa.TipoStampa.lav_vaccinazione, codice)).Testata("Titolo").ToString
    Assert.Contains("2026", titolo)
    Assert.DoesNotContain("1900", titolo)
  End Sub

  <Fact>
  Sub LibrettoSanitarioSenzaRigheSalvaSoloLaTestata()
    Dim id As Integer = Stampa(FunzioniStampa.TipoStampa.lav_librettoSanitario, _lav)
    ' With no rows, the formula must be exactly the ID clause with nothing after it.
    Assert.Equal("({TestataGen.ID}=" & id & ")", CType(Menu.MdiChildren.Last, Stampe).ReportViewer.ViewTimeSelectionFormula)
    Dim s = Salvata(id)
    Assert.Equal("librSan.rpt", s.Testata("DocKey_2"))
    ' String.Join over no rows returns an empty string, so this shows RigheGen has nothing for
    ' this print.
    Assert.Equal("", s.Righe)
  End Sub

End Class
