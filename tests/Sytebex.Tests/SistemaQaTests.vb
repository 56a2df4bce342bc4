Imports System.Windows.Forms
Imports Sytebex
Imports Sytebex.FunzioniLoc

''' <summary>
''' Archivio > Password Archivio: PwdChange con PwdType.Archivio cambia la password dell'archivio aperto
''' (non quella di un utente). Serve un display (Xvfb).
''' </summary>
<Collection("Programma")>
Public Class SistemaQaTests
  Implements IDisposable

  Private Shared ReadOnly DirApp As String = Path.GetDirectoryName(GetType(DbArchivio).Assembly.Location)
  Private ReadOnly _cartella As String = Path.Combine(Path.GetTempPath(), "sytebex-qa-" & Guid.NewGuid.ToString("N"))
  ' chiude con OK i messaggi
  Private ReadOnly _timer As New RispostaModali

  Sub New()
    Directory.CreateDirectory(_cartella)
    File.Copy(Path.Combine(DirApp, "Sistema.mdb"), Path.Combine(_cartella, "Sistema.mdb"))
    File.Copy(Path.Combine(DirApp, "Prt.wsx"), Path.Combine(_cartella, "Prova.wsx"))
    systemDB = New GestioneDB.DbSistema
    Assert.True(systemDB.Apri(Path.Combine(_cartella, "Sistema.mdb")))
    actUser.Reset()
    actUser.CF = "RSSMRA80A01H501U"
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    archivioDB.ChiudiDB(True)
    systemDB.Chiudi()
    Try
      Directory.Delete(_cartella, True)
    Catch ex As Exception
    End Try
  End Sub

  <Fact>
  Sub PasswordArchivioCambiataDaPwdChange()
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, Path.Combine(_cartella, "Prova.wsx")))
    Dim pwd As New PwdChange With {.tipoPwd = PwdType.Archivio, .userID = actUser.CF}
    pwd.Show()
    pwd.TextBoxPwdNuova.Text = "Archivio1"
    pwd.TextBoxPwdConferma.Text = "Archivio1"
    pwd.ButtonOK.PerformClick()
    Assert.Equal(DialogResult.OK, pwd.DialogResult)
    ' la password vecchia (vuota) non vale più, la nuova sì
    Assert.Equal(-1, archivioDB.CambiaPwdArchivio(actUser.CF, "", ""))
    Assert.True(archivioDB.CambiaPwdArchivio(actUser.CF, "Archivio1", "") > 0)
  End Sub

End Class
