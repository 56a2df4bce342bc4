Imports Sytebex
Imports Sytebex.FunzioniLoc
Imports System.Windows.Forms

''' <summary>
''' Risorse del programma (issue 12: .resx dei form e My.Resources): ogni form si crea con le sue immagini e icone,
''' i quattro semafori si caricano. Serve un display (DISPLAY, Xvfb).
''' </summary>
<Collection("Programma")>
Public Class RisorseTests

  Private ReadOnly _errori As New List(Of String)
  Private _formCorrente As String = ""
  Private WithEvents _timer As New Timer With {.Interval = 50}

  ' Un messaggio modale (ExceptionMessage) mentre un form si crea è un errore: lo annota e lo chiude
  Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
      _errori.Add(_formCorrente & ": messaggio durante la creazione")
      f.DialogResult = DialogResult.OK
    Next
  End Sub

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
    Assert.True(forms.Count > 16)
    Assert.Empty(_errori)
  End Sub

  <Fact>
  Sub SemaforiSiCaricano()
    Assert.Equal(System.Drawing.Color.Gray.ToArgb, Global.Sytebex.My.Resources.neutro.GetPixel(8, 8).ToArgb)
    Assert.Equal(System.Drawing.Color.Green.ToArgb, Global.Sytebex.My.Resources.verde.GetPixel(8, 8).ToArgb)
    Assert.Equal(System.Drawing.Color.Orange.ToArgb, Global.Sytebex.My.Resources.arancione.GetPixel(8, 8).ToArgb)
    Assert.Equal(System.Drawing.Color.Red.ToArgb, Global.Sytebex.My.Resources.rosso.GetPixel(8, 8).ToArgb)
  End Sub

End Class
