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
  Private WithEvents _timer As New Timer With {.Interval = 50}
  Private ReadOnly _modali As New List(Of String)

  ' Ogni finestra modale (ExceptionMessage, domande) è annotata e chiusa
  Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
      Dim testo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
      _modali.Add(If(testo Is Nothing, f.Text, CStr(testo.GetValue(f))))
      f.DialogResult = DialogResult.No
    Next
  End Sub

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
        Assert.Equal("Non beve superalcolici", f.ComboBoxSuperalcol.Text)
        Assert.Equal("Non fuma", f.ComboBoxFumo.Text)
        Assert.Equal(3, f.ComboBoxStatoEsame.Items.Count)
        Assert.Equal("Esp. ai fattori di rischio 81/2008", f.RadioButtonRischi_4.Text)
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
