Imports System.Windows.Forms
Imports Sytebex
Imports Sytebex.FunzioniLoc

''' <summary>
''' Archivio > Password Archivio: PwdChange con PwdType.Archivio cambia la password dell'archivio aperto
''' (non quella di un utente). Serve un display (Xvfb).
''' </summary>
<Collection("Programma")>
Public Class PasswordArchivioTests
  Implements IDisposable

  Private ReadOnly _file As String = ApriArchivioProva("qa", "RSSMRA80A01H501U")
  ' chiude con OK i messaggi
  Private ReadOnly _timer As New RispostaModali

  Sub New()
    _timer.Start()
  End Sub

  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    ChiudiArchivioProva(_file)
  End Sub

  <Fact>
  Sub PasswordArchivioCambiataDaPwdChange()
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
