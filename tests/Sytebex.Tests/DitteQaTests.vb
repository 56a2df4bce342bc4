Imports System.Windows.Forms
Imports Sytebex

''' <summary>
''' Difetti trovati usando il programma: la scheda del reparto mostra l'azienda padre letta dall'archivio (codici Long in
''' SQLite) e una Cascata chiusa lascia di nuovo attiva la finestra che l'ha aperta. Serve un display (Xvfb).
''' </summary>
<Collection("Programma")>
Public Class DitteQaTests
  Implements IDisposable

  Private ReadOnly _file As String = ApriArchivioProva("dqa", "TESTDQA")

  Sub Dispose() Implements IDisposable.Dispose
    ChiudiArchivioProva(_file)
  End Sub

  <Fact>
  Sub RepartoMostraLAziendaPadre()
    Dim rec As New Record_Ditte
    rec.Reset(True)
    rec.ragSoc = "ACME QA" : rec.livello = 3 : rec.attivo = "S"
    Dim azienda As Integer = archivioDB.Table_Ditte_Insert(rec, True)
    rec.ragSoc = "REPARTO QA" : rec.livello = 4 : rec.codPadre = azienda
    Using f As New Ditta With {.codiceDitta = archivioDB.Table_Ditte_Insert(rec, True)}
      f.Show()
      f.Aggiorna()
      Assert.Equal(azienda, CInt(f.ComboBoxPadre.SelectedValue))
      ' le date di nascita non scritte restano vuote
      Assert.Equal({"  /  /", "  /  /"}, {f.MaskedTextBoxMed_DataNasc.Text, f.MaskedTextBoxDatoreLav_NatoIl.Text})
    End Using
  End Sub

  <Fact>
  Sub CascataChiusaRiattivaLaFinestra()
    Using owner As New Form, t As New RispostaModali(risposta:=Function(c)
                                                            If TypeOf c IsNot Cascata Then Return False
                                                            RispostaModali.Evento(CType(c, Cascata).ListBox1, "KeyDown", New KeyEventArgs(Keys.Escape))
                                                            Return True
                                                          End Function)
      owner.Show()
      t.Start()
      Assert.Equal(-1, goCascata(FunzioniLoc.TipoCascata.XLII, "", "").esito)
      Assert.True(owner.Enabled)
    End Using
  End Sub

End Class
