Imports Sytebex

''' <summary>
''' Stampe multiple per ditta (Ditta/ElencoDitte > Stampe): i lavoratori della ditta e la loro ultima visita si trovano
''' senza limiti di data.
''' </summary>
<Collection("Programma")>
Public Class StampeQaTests

  <Fact>
  Sub UltimaVisitaDeiLavoratoriDellaDitta()
    If systemDB Is Nothing Then
      systemDB = New DbSistema()
      systemDB.Apri()
    End If
    actUser.Reset()
    actUser.Tipo = 0
    Dim file As String = Path.Combine(Path.GetTempPath(), "sytebex-stampeqa-" & Guid.NewGuid.ToString("N") & ".wsx")
    IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Prt.wsx"), file)
    Dim menu As MainMenu = Global.Sytebex.My.MyProject.Forms.MainMenu
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, file))
    Try
      Dim d As New Record_Ditte
      d.Reset(True)
      d.ragSoc = "OFFICINE QA"
      Dim ditta As Integer = archivioDB.Table_Ditte_Insert(d)
      Dim a As New Record_Lav_Anagrafica
      a.Reset(True)
      a.nome = "GIALLI ANNA" : a.sesso = "F" : a.n_data = #3/4/1985# : a.attivo = "S"
      Dim lav As Integer = archivioDB.Table_LavAnagrafica_Get(archivioDB.Table_LavAnagrafica_Insert(a, True), False).codLav
      Dim al As New Record_Lav_AnamLav
      al.Reset(True)
      al.codLav = lav : al.inizio = #1/3/2020# : al.codDitta = ditta : al.mansione = "TORNITORE" : al.attivo = "S"
      Assert.True(archivioDB.Table_LavAnamLav_Insert(al) > 0)
      Dim v As New Record_Lav_Visite
      v.Reset(True)
      v.codLav = lav : v.data = #6/5/2026# : v.tipo = "PREVENTIVA" : v.motivo = "ASSUNZIONE QA" : v.attivo = "S"
      Assert.True(archivioDB.Table_LavVisite_Insert(v) > 0)
      Dim prima As Integer = menu.MdiChildren.Length
      FunzioniStampa.stampaMultipla(FunzioniStampa.TipoStampa.lav_visita, "D", New List(Of Integer) From {ditta}, True, False)
      Assert.Equal(prima + 1, menu.MdiChildren.Length)
      Assert.Contains("GIALLI ANNA", menu.MdiChildren.Last.Text)
    Finally
      For Each f As System.Windows.Forms.Form In menu.MdiChildren
        f.Close()
      Next
      archivioDB.ChiudiDB(False)
      Try
        IO.File.Delete(file)
      Catch ex As Exception
      End Try
    End Try
  End Sub
End Class
