Imports Sytebex

''' <summary>
''' L'archivio dei test: una copia nuova del modello Prt.wsx fatto dalla build, aperta come archivio del programma
''' dall'utente di prova, e i lavoratori messi in essa.
''' </summary>
Public Module ArchivioProva

  '''<summary>Apre il DB di sistema se non c'è, fa entrare l'utente (cf, tipo) e apre una copia di Prt.wsx; ne dà il file</summary>
  Function ApriArchivioProva(nome As String, cf As String, Optional tipo As Integer = 0) As String
    If systemDB Is Nothing Then
      systemDB = New GestioneDB.DbSistema()
      systemDB.Apri()
    End If
    actUser.Reset()
    actUser.Tipo = tipo
    actUser.CF = cf
    Dim file As String = Path.Combine(Path.GetTempPath(), "sytebex-" & nome & "-" & Guid.NewGuid.ToString("N") & ".wsx")
    IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Prt.wsx"), file)
    Assert.Equal(1, ApriArchivio(archivioDB, DataAccess.Database.DbType.MsAccess, 0, 0, file))
    Return file
  End Function

  Sub ChiudiArchivioProva(file As String)
    archivioDB.ChiudiDB(False)
    Try
      IO.File.Delete(file)
    Catch ex As Exception
    End Try
  End Sub

  '''<summary>Un lavoratore attivo nuovo (l'anagrafica senza lavoratore crea anche il lavoratore); ne dà il codice</summary>
  Function NuovoLavoratoreProva(nome As String, sesso As String, nascita As Date) As Integer
    Dim rec As New Record_Lav_Anagrafica
    rec.Reset(True)
    rec.nome = nome : rec.sesso = sesso : rec.n_data = nascita : rec.attivo = "S"
    Dim lav As Integer = archivioDB.Table_LavAnagrafica_Get(archivioDB.Table_LavAnagrafica_Insert(rec, True), False).codLav
    Assert.True(lav > 0)
    Return lav
  End Function

End Module
