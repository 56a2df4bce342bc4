Imports System.Windows.Forms
Imports Sytebex
Imports Sytebex.FunzioniLoc

''' <summary>
''' Le liste di VociLinguaElenco che il Sistema.mdb della build porta: una nuova visita (L_Visita) si apre con le combo
''' piene e le posizioni di Reset, e si salva con i codici di quelle posizioni. Serve un display (Xvfb).
''' </summary>
<Collection("Programma")>
Public Class ListeTests

  Private Shared ReadOnly DirApp As String = Path.GetDirectoryName(GetType(DbArchivio).Assembly.Location)
  Private ReadOnly _modali As New List(Of String)
  ' Ogni finestra modale (ExceptionMessage, domande) è annotata e chiusa con No
  Private ReadOnly _timer As New RispostaModali(_modali, esito:=DialogResult.No)

  <Fact>
  Sub NuovaVisitaConLeComboPiene()
    Dim nome As String = Path.Combine(Path.GetTempPath(), "sytebex-liste-" & Guid.NewGuid.ToString("N"))
    IO.File.Copy(Path.Combine(DirApp, "Sistema.mdb"), nome & ".mdb")
    IO.File.Copy(Path.Combine(DirApp, "Prt.wsx"), nome)
    systemDB = New GestioneDB.DbSistema
    Assert.True(systemDB.Apri(nome & ".mdb"))
    actUser.Reset()
    actUser.Tipo = 1
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, nome))
    Try
      Dim rec As New Record_Lav_Anagrafica
      rec.Reset(True)
      rec.nome = "NERI PAOLO" : rec.sesso = "M" : rec.n_data = #3/4/1980# : rec.attivo = "S"
      Dim lav As Integer = archivioDB.Table_LavAnagrafica_Get(archivioDB.Table_LavAnagrafica_Insert(rec, True), False).codLav
      _timer.Start()
      Using f As New L_Visita With {.codice = 0, .codiceLavoratore = lav}
        f.Show()
        f.TextBoxTipo.Text = "PREVENTIVA"
        f.SalvaToolStripButton.PerformClick()
        Dim v As Record_Lav_Visite = archivioDB.Table_LavVisite_Get(f.codice, False)
        Assert.Equal({"N", "N"}, {v.superalcol, v.fumo})
      End Using
      ' solo la domanda del giudizio dopo il salvataggio, nessun errore
      Assert.True(_modali.Count = 1, String.Join(" | ", _modali))
    Finally
      _timer.Dispose()
      archivioDB.ChiudiDB(False)
      systemDB.Chiudi()
      systemDB = Nothing
      IO.File.Delete(nome)
      IO.File.Delete(nome & ".mdb")
    End Try
  End Sub

End Class
