Imports Sytebex
Imports Sytebex.FunzioniLoc
Imports System.Windows.Forms

''' <summary>
''' Risorse del programma (.resx dei form e My.Resources): ogni form si crea con le sue immagini e icone.
''' Serve un display (DISPLAY, Xvfb).
''' </summary>
<Collection("Programma")>
Public Class RisorseTests

  Private ReadOnly _errori As New List(Of String)
  Private _formCorrente As String = ""
  ' Un messaggio modale (ExceptionMessage) mentre un form si crea è un errore: lo annota e lo chiude
  Private ReadOnly _timer As New RispostaModali(risposta:=Function(f)
                                                            _errori.Add(_formCorrente & ": messaggio durante la creazione")
                                                            Return False
                                                          End Function)

  <Fact>
  Sub OgniFormSiCrea()
    ' come all'avvio del programma: systemDB aperto (i form lo leggono già in InitializeComponent, es. ColoraForm)
    Dim cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-ris-" & Guid.NewGuid.ToString("N"))
    Directory.CreateDirectory(cartella)
    File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Sistema.mdb"), Path.Combine(cartella, "Sistema.mdb"))
    Dim sistemaPrima As GestioneDB.DbSistema = systemDB
    systemDB = New GestioneDB.DbSistema
    Assert.True(systemDB.Apri(Path.Combine(cartella, "Sistema.mdb")))
    _timer.Start()
    Dim forms = GetType(MainMenu).Assembly.GetTypes().Where(Function(t) t.IsSubclassOf(GetType(Form))).ToList
    For Each t In forms
      _formCorrente = t.Name
      Try
        CType(Activator.CreateInstance(t), Form).Dispose()
      Catch ex As Exception
        _errori.Add(t.Name & ": " & ex.GetBaseException().Message)
      End Try
    Next
    _timer.Dispose()
    systemDB.Chiudi()
    systemDB = sistemaPrima
    Directory.Delete(cartella, True)
    Assert.Empty(_errori)
  End Sub

End Class
