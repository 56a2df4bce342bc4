Imports Sytebex
Imports Sytebex.FunzioniLoc
Imports System.Windows.Forms

''' <summary>
''' Archivi (issue 5): creazione, apertura, chiusura, eliminazione, unione, password, importazioni ed
''' esportazioni, attraverso le funzioni che chiamano i menu. Modelli e Sistema.mdb sono fatti dagli
''' script di 001_Sytebex/src/Schema; i file SQL Server vanno in una cartella temporanea.
''' </summary>
<Collection("Programma")>
Public Class ArchiviTests
  Implements IDisposable

  Private Shared ReadOnly _blocco As New Object
  Private Shared _pronto As Boolean = False
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-arc-" & Guid.NewGuid.ToString("N"))
  Private ReadOnly _aperti As New List(Of DbArchivio)
  ''' <summary>Testi dei messaggi mostrati (MsgBox, InputBox) durante il test</summary>
  Private ReadOnly _messaggi As New List(Of String)
  Private _risposta As String = ""
  Private WithEvents _timer As New Timer With {.Interval = 50}

  Sub New()
    Directory.CreateDirectory(_cartella)
    SyncLock _blocco
      If Not _pronto Then
        Dim dirApp As String = Path.GetDirectoryName(GetType(DbArchivio).Assembly.Location)
        Dim schema As String = dirApp
        Do Until Directory.Exists(Path.Combine(schema, "001_Sytebex", "src", "Schema"))
          schema = Path.GetDirectoryName(schema)
        Loop
        schema = Path.Combine(schema, "001_Sytebex", "src")
        For Each script In Directory.GetFiles(Path.Combine(schema, "Schema"), "*.sql")
          Dim modello As String = Path.Combine(dirApp, Path.GetFileNameWithoutExtension(script))
          If File.Exists(modello) Then Continue For
          Using p As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & modello & """ "".read '" & script & "'""") With {.WorkingDirectory = schema, .UseShellExecute = False})
            p.WaitForExit()
          End Using
        Next
        _pronto = True
      End If
    End SyncLock
    Environment.SetEnvironmentVariable("SYTEBEX_SQLSERVER_DIR", Path.Combine(_cartella, "server"))
    Dim sistema As String = Path.Combine(_cartella, "Sistema.mdb")
    File.Copy(Path.Combine(My.Application.Info.DirectoryPath, "Sistema.mdb"), sistema)
    systemDB = New GestioneDB.DbSistema
    Assert.True(systemDB.Apri(sistema))
    actUser.Reset()
    actUser.IsLoggato = True
    actUser.Tipo = 3
    actUser.UserID = "medico"
    actUser.CF = "MDCMDC70A01H501X"
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    archivioDB.ChiudiDB(True)
    For Each a In _aperti
      a.ChiudiDB(True)
    Next
    systemDB.Chiudi()
    Try
      Directory.Delete(_cartella, True)
    Catch ex As Exception
    End Try
  End Sub

  ' Risponde ai dialoghi modali (MsgBox, InputBox) con _risposta e ne annota il testo
  Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
      If Not f.Modal Then Continue For
      Dim testi As New List(Of String)
      Dim daVisitare As New Queue(Of Control)(f.Controls.Cast(Of Control))
      Do While daVisitare.Count > 0
        Dim c As Control = daVisitare.Dequeue()
        If TypeOf c Is TextBox Then c.Text = _risposta Else If c.Text <> "" Then testi.Add(c.Text)
        For Each figlio As Control In c.Controls
          daVisitare.Enqueue(figlio)
        Next
      Loop
      _messaggi.Add(String.Join(" ", testi))
      f.DialogResult = DialogResult.OK
    Next
  End Sub

  ''' <summary>Nuovo archivio .wsx copiato dal modello Prt.wsx</summary>
  Private Function NuovoWsx(nome As String) As String
    Dim file As String = Path.Combine(_cartella, nome & ".wsx")
    My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\Prt.wsx", file, True)
    Return file
  End Function

  Private Function Apri(file As String) As DbArchivio
    Dim a As New DbArchivio
    _aperti.Add(a)
    Assert.Equal(1, ApriArchivio(a, DataAccess.Database.DbType.MsAccess, 0, 0, file))
    Return a
  End Function

  Private Function NuovaDitta(a As DbArchivio, ragSoc As String, Optional attivo As String = "S") As Integer
    Dim d As New Record_Ditte
    d.Reset(True)
    d.ragSoc = ragSoc
    d.livello = 1
    d.attivo = attivo
    Dim codice As Integer = a.Table_Ditte_Insert(d)
    Assert.True(codice > 0)
    Return codice
  End Function

  Private Function Ditte(a As DbArchivio) As List(Of String)
    Return a.GetElencoCodici("ElencoRec_ditte", 0).Select(Function(c) a.Table_Ditte_Get(c, True).ragSoc).ToList
  End Function

  <Fact>
  Sub NuovoWsxSiApreAllaVersioneCorrenteESiRiapreAlLogin()
    Dim file As String = NuovoWsx("Nuovo")
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, file, True))
    Assert.Equal(file, archivioDB.NomeArchivio)
    Assert.Equal(119S, VersioneArchivioWsx(file))
    ' parametri letti da UserLogin per riaprire l'ultimo archivio
    Assert.Equal(CInt(DataAccess.Database.DbType.MsAccess).ToString, systemDB(GestioneDB.DbSistema.ParamType.LocUltimoArchivioTipo))
    Assert.Equal(file, systemDB(GestioneDB.DbSistema.ParamType.LocUltimoArchivioNome))
    archivioDB.ChiudiDB(False)
    Assert.False(archivioDB.IsConnesso)
  End Sub

End Class
