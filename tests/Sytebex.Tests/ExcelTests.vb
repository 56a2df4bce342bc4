Imports Sytebex
Imports System.Windows.Forms
Imports NPOI.SS.UserModel

''' <summary>
''' Esportazioni Excel attraverso la stand-in stubs/Excel: la griglia delle ditte e la
''' relazione ASL allegato 3B, con i dialoghi (anno, nome del file, messaggi) risposti da un timer.
''' La cartella salvata si rilegge con NPOI. Serve un display (Xvfb) e l'archivio modello Prt.wsx della build.
''' </summary>
<Collection("Programma")>
Public Class ExcelTests
  Implements IDisposable

  ''' <summary>
  ''' Every test gets its own archive and its own temporary folder, named with a fresh GUID so runs
  ''' never share files.
  ''' </summary>
  Private ReadOnly _file As String = ApriArchivioProva("xls", "TESTXLS")
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-xls-" & Guid.NewGuid.ToString("N"))
  ''' <summary>
  ''' The timer hands each modal window to Rispondi; _nomeFile must be set before Start so the save
  ''' dialog gets the right path.
  ''' </summary>
  Private ReadOnly _timer As New RispostaModali(risposta:=AddressOf Rispondi)
  Private _nomeFile As String = ""
  ''' <summary>
  ''' The previous year is both the year chosen in InputDati and the year of the judgements written
  ''' by Lavoratore, so the report finds them.
  ''' </summary>
  Private ReadOnly _anno As Integer = Now.Year - 1

  Sub New()
    Directory.CreateDirectory(_cartella)
  End Sub

  ''' <summary>
  ''' Errors while deleting the folder are swallowed, so cleanup never turns into a test failure.
  ''' </summary>
  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    ChiudiArchivioProva(_file)
    Try
      Directory.Delete(_cartella, True)
    Catch ex As Exception
    End Try
  End Sub

  ' Dialogo file: scrive il nome e salva; InputDati: sceglie l'anno; altri (messaggi): OK
  Private Function Rispondi(f As Form) As Boolean
    ' Returns True when it handled the window. A window with a "Save" button is treated as the
    ' file dialog: the path goes into its first DropDown-style combo and Save is clicked. Any
    ' other window gets False.
    If TypeOf f Is InputDati Then
      CType(f, InputDati).ComboBoxAnno.SelectedValue = _anno
      CType(f, InputDati).ButtonOK.PerformClick()
    ElseIf RispostaModali.Controlli(Of Button)(f).Any(Function(b) b.Text = "Save") Then
      RispostaModali.Controlli(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = _nomeFile
      RispostaModali.Controlli(Of Button)(f).First(Function(b) b.Text = "Save").PerformClick()
    Else
      Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' The test fails first if the export wrote no file; WorkbookFactory opens both the .xls and the
  ''' .xlsx written here, and only the first sheet is returned.
  ''' </summary>
  Private Function Leggi(nomeFile As String) As ISheet
    Assert.True(File.Exists(nomeFile))
    Using fs As FileStream = File.OpenRead(nomeFile)
      Return WorkbookFactory.Create(fs).GetSheetAt(0)
    End Using
  End Function

  ''' <summary>
  ''' Missing rows or cells read as empty text, and numeric cells go through ToString so every check
  ''' compares strings.
  ''' </summary>
  Private Shared Function Testo(foglio As ISheet, riga As Integer, colonna As Integer) As String
    Dim c As ICell = foglio.GetRow(riga)?.GetCell(colonna)
    If c Is Nothing Then Return ""
    If c.CellType = CellType.Numeric Then Return c.NumericCellValue.ToString
    Return c.StringCellValue
  End Function

  <Fact>
  Sub GrigliaDitteEsportaIntestazioniVisibiliERigheSelezionate()
    Using griglia As New DataGridView With {.AllowUserToAddRows = False}
      griglia.Columns.Add("Codice", "Codice")
      griglia.Columns.Add("RagSoc", "Ragione sociale")
      griglia.Columns.Add("Comune", "Comune")
      ' The hidden Codice column and the unselected middle row are expected to be left out: the
      ' header starts at column 0 with "Ragione sociale", and LastRowNum 2 means one header row
      ' plus the two selected rows.
      griglia.Columns("Codice").Visible = False
      griglia.Rows.Add(1, "ACME SRL", "Milano")
      griglia.Rows.Add(2, "BETA SPA", DBNull.Value)
      griglia.Rows.Add(3, "GAMMA SNC", "Roma")
      griglia.ClearSelection()
      griglia.Rows(0).Selected = True
      griglia.Rows(2).Selected = True
      _nomeFile = Path.Combine(_cartella, "ditte.xls")
      ' The timer runs only for the length of the export, where it answers the save dialog.
      _timer.Start()
      FunzioniExcel.XLS_EsportaGriglia(griglia)
      _timer.Stop()
    End Using
    Dim foglio = Leggi(_nomeFile)
    Assert.Equal("Ragione sociale", Testo(foglio, 0, 0))
    Assert.Equal("Comune", Testo(foglio, 0, 1))
    Assert.Equal("ACME SRL", Testo(foglio, 1, 0))
    Assert.Equal("Milano", Testo(foglio, 1, 1))
    Assert.Equal("GAMMA SNC", Testo(foglio, 2, 0))
    Assert.Equal("Roma", Testo(foglio, 2, 1))
    Assert.Equal(2, foglio.LastRowNum)
  End Sub

  ' Un lavoratore con anagrafica, periodo di lavoro nella ditta (fine 1/1/1900 = in corso) e un giudizio nell'anno
  Private Function Lavoratore(ditta As Integer, nome As String, sesso As String, inizio As Date, fine As Date, tipoGiudizio As Short, Optional cancerogeno As Boolean = False) As Integer
    ' The optional carcinogen adds one risk with isCancerogeno "S"; a tipoGiudizio of 0 writes no
    ' judgement at all.
    Dim lav As Integer = NuovoLavoratoreProva(nome, sesso, #3/4/1980#)
    Dim al As New Record_Lav_AnamLav
    al.Reset(True)
    al.codLav = lav : al.codDitta = ditta : al.inizio = inizio : al.fine = fine : al.attivo = "S"
    If cancerogeno Then
      Dim r As New Record_Rischi
      r.Reset(True)
      r.tipo = "L" : r.rischio = "BENZENE" : r.isCancerogeno = "S"
      al.elencoRischi.Add(r)
    End If
    Assert.True(archivioDB.Table_LavAnamLav_Insert(al, True) > 0)
    If tipoGiudizio > 0 Then
      Dim g As New Record_Lav_Giudizi
      g.Reset(True)
      g.codLav = lav : g.data = New Date(_anno, 5, 10) : g.tipoRischio = 4 : g.mansTipoGiudizio = tipoGiudizio : g.attivo = "S"
      Assert.True(archivioDB.Table_LavGiudizi_Insert(g, True) > 0)
    End If
    Return lav
  End Function

  <Fact>
  Sub Allegato3BEsportaDittaEConteggiDellAnno()
    Dim d As New Record_Ditte
    d.Reset(True)
    d.ragSoc = "ACME SRL" : d.pi = "01234567890" : d.med_nome = "DOTT. VERDI" : d.attivo = "S"
    Dim ditta As Integer = archivioDB.Table_Ditte_Insert(d, True)
    Assert.True(ditta > 0)
    ' Worked case for the rows below, whose three columns trace as men, women and total: the first
    ' man works all year with judgement 1 and the carcinogen, the woman starts in September with
    ' judgement 4 and the reported occupational disease, and the second man leaves at the end of
    ' March with no judgement.
    Lavoratore(ditta, "ROSSI MARIO", "M", New Date(_anno - 2, 1, 1), #1/1/1900#, 1, True)
    Dim anna As Integer = Lavoratore(ditta, "BIANCHI ANNA", "F", New Date(_anno, 9, 1), #1/1/1900#, 4)
    Lavoratore(ditta, "NERI LUCA", "M", New Date(_anno - 1, 1, 1), New Date(_anno, 3, 31), 0)
    Dim mp As New Record_Lav_Infortuni
    mp.Reset(True)
    mp.codLav = anna : mp.data = New Date(_anno, 10, 2) : mp.tipo = "Malattia professionale" : mp.segnalato = "S" : mp.attivo = "S"
    Assert.True(archivioDB.Table_LavInfortuni_Insert(mp, True) > 0)

    _nomeFile = Path.Combine(_cartella, "3b.xlsx")
    _timer.Start()
    FunzioniLoc.Allegato3B(New List(Of Integer) From {ditta})
    _timer.Stop()

    Dim foglio = Leggi(_nomeFile)
    ' Fixed cells in column 1: the year in row 1, the company name in row 4 and the pi value in
    ' row 6.
    Assert.Equal(_anno.ToString, Testo(foglio, 1, 1))
    Assert.Equal("ACME SRL", Testo(foglio, 4, 1))
    Assert.Equal("01234567890", Testo(foglio, 6, 1))
    ' righe: occupati 30/06, 31/12, in sorveglianza, visitati, idonei (1), inidonei temporanei (4), cancerogeni, MP segnalate
    Dim attese As New Dictionary(Of Integer, String) From {
      {13, "1 0 1"}, {14, "1 1 2"}, {15, "1 1 2"}, {16, "0 0 0"}, {17, "1 0 1"}, {20, "0 1 1"}, {22, "1 0 1"}, {24, "0 1 1"}}
    ' For example, row 13 (employed at mid-year) is "1 0 1" because only the first man is employed
    ' then, while row 14 (year end) is "1 1 2" because the woman has also started.
    For Each r In attese
      Assert.Equal(r.Value, Testo(foglio, r.Key, 1) & " " & Testo(foglio, r.Key, 2) & " " & Testo(foglio, r.Key, 3))
    Next
  End Sub

End Class
