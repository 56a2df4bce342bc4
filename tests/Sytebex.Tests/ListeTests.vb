Imports System.Windows.Forms
Imports Sytebex
Imports Sytebex.FunzioniLoc

''' <summary>
''' Le liste di VociLinguaElenco che il Sistema.mdb della build porta: una nuova visita (L_Visita) si apre con le combo
''' piene e le posizioni di Reset, e si salva con i codici di quelle posizioni. Serve un display (Xvfb).
''' </summary>
<Collection("Programma")>
Public Class ListeTests
  Implements IDisposable

  Private ReadOnly _file As String = ApriArchivioProva("liste", "TESTLISTE", 1)
  Private ReadOnly _modali As New List(Of String)
  ' Ogni finestra modale (ExceptionMessage, domande) è annotata e chiusa con No
  Private ReadOnly _timer As New RispostaModali(_modali, esito:=DialogResult.No)

  Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
    ChiudiArchivioProva(_file)
  End Sub

  <Fact>
  Sub NuovaVisitaConLeComboPiene()
    Dim lav As Integer = NuovoLavoratoreProva("NERI PAOLO", "M", #3/4/1980#)
    _timer.Start()
    Using f As New L_Visita With {.codice = 0, .codiceLavoratore = lav}
      f.Show()
      f.TextBoxTipo.Text = "PREVENTIVA"
      f.RadioButtonRI_2.Checked = True
      f.SalvaToolStripButton.PerformClick()
      Dim v As Record_Lav_Visite = archivioDB.Table_LavVisite_Get(f.codice, False)
      Assert.Equal({"N", "N"}, {v.superalcol, v.fumo})
      Assert.Equal("2", v.ri(0))
    End Using
    ' solo la domanda del giudizio dopo il salvataggio, nessun errore
    Assert.True(_modali.Count = 1, String.Join(" | ", _modali))
  End Sub

End Class
