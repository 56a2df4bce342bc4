Partial Public Class MainMenu

  '-------------------------------------------------------------------------
  ' Archivio
  '-------------------------------------------------------------------------
  Private Sub mnuArchivio_Nuovo_Wsx_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Nuovo_Wsx.Click, NewToolStripButton.Click
    Dim fileDB As String
    Try
      ' Il nuovo archivio è una copia del modello Prt.wsx della cartella del programma
      fileDB = File_GetNewName(systemDB.VociLingua(1002, mnuArchivio_Nuovo.Text), "wsx")
      If fileDB = "" Then Exit Sub
      ' CopyFile is called with overwrite True, so choosing an existing file replaces it with the
      ' template. The copy is then opened as an MsAccess archive with both codes 0, as every
      ' file-based open in this class does.
      My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\Prt.wsx", fileDB, True)
      ApriArchivioDati(DataAccess.Database.DbType.MsAccess, 0, 0, fileDB)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_Nuovo_Db_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Nuovo_Db.Click
    NuovoDB_Dati()
  End Sub

  Private Sub mnuArchivio_Apri_Wsx_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Apri_Wsx.Click, OpenToolStripButton.Click
    Dim fileDB As String
    Try
      fileDB = File_GetName(systemDB.VociLingua(1003, mnuArchivio_Apri.Text), "wsx")
      If fileDB = "" Then Exit Sub
      ApriArchivioDati(DataAccess.Database.DbType.MsAccess, 0, 0, fileDB)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_Apri_Db_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Apri_Db.Click
    Dim conn As New Connessione
    Dim codArchivio As Integer
    Dim nomeArchivio As String = ""
    Try
      If Not SceltaArchivioDb(conn, codArchivio, nomeArchivio) Then Exit Sub
      ' A database archive is opened with the connection type and code plus the chosen archive
      ' code and name, in place of the zeros used for files.
      ApriArchivioDati(conn.tipo, conn.codice, codArchivio, nomeArchivio)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_Chiudi_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Chiudi.Click
    Try
      archivioDB.ChiudiDB(False)
      ' CambiaStato runs after ChiudiDB, so it sees the archive already closed.
      CambiaStato()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_Connessioni_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Connessioni.Click
    Dim elenco As New ElencoConnessioni
    Try
      ' With modoSelezione False the connection list is only shown for managing connections;
      ' SceltaArchivioDb sets it True to get a choice back.
      elenco.modoSelezione = False
      elenco.ShowDialog(Me)
      elenco.Dispose()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_Elimina_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Elimina.Click
    Dim conn As New Connessione
    Dim codArchivio As Integer
    Dim nomeArchivio As String = ""
    Try
      If Not SceltaArchivioDb(conn, codArchivio, nomeArchivio) Then Exit Sub
      ' Deletion needs an explicit Yes, and the success message appears only when EliminaDB
      ' returns a positive count.
      If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(2077, "ATTENZIONE. L'operazione è irreversibile. Proseguire?")) <> MsgBoxResult.Yes Then Exit Sub
      If EliminaDB(conn.tipo, conn.codice, codArchivio) > 0 Then
        Messaggio(TipoMsg.Info, systemDB.VociLingua(9999, "Archivio eliminato") & ": " & nomeArchivio)
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_ImpSoltevik_Click(sender As Object, e As EventArgs) Handles mnuArchivio_ImpSoltevik.Click
    Dim fileWas As String
    Dim fileDB As String = ""
    Dim nr As Integer = 0
    Dim quest As String
    Try
      ' Archivio 2.x da importare
      fileWas = File_GetName(systemDB.VociLingua(9999, "File contente i dati da importare"), "was")
      If fileWas = "" Then Exit Sub

      ' Nuovo archivio in cui importare: file .wsx o database
      quest = systemDB.VociLingua(5652, "Vuoi come nuovo archivio un file .wsx [SI] o un database [NO] ?")
      ' Yes makes a new .wsx file from the template, No makes a new database through NuovoDB_Dati,
      ' and Cancel stops. In the first two cases the new archive becomes archivioDB, which is the
      ' import target.
      Select Case Messaggio(TipoMsg.YesNoCancel, quest)
        Case MsgBoxResult.Cancel
          Exit Sub
        Case MsgBoxResult.Yes
          fileDB = File_GetNewName(systemDB.VociLingua(1002, mnuArchivio_Nuovo.Text), "wsx")
          If fileDB = "" Then Exit Sub
          My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\Prt.wsx", fileDB, True)
          If ApriArchivioDati(DataAccess.Database.DbType.MsAccess, 0, 0, fileDB) <= 0 Then Exit Sub
        Case Else
          If NuovoDB_Dati() <= 0 Then Exit Sub
      End Select

      ' Pending window messages are processed so the form repaints after the dialogs before the
      ' long import starts.
      My.Application.DoEvents()
      If archivioDB.IsConnesso Then
        ProgressBar_Attiva(30000, 1, False, "", False)
        ' nr comes back as the number of records skipped. Success is reported first, and the extra
        ' warning appears only when nr is not 0.
        If archivioDB.ImportaArchivioSytebex_2x(fileWas, nr) Then
          Call Messaggio(TipoMsg.Info, systemDB.VociLingua(9999, "Dati importati con successo"))
          If Not nr = 0 Then
            quest = systemDB.VociLingua(5177, "ATTENZIONE") & vbCrLf
            quest = quest & nr.ToString & " " & systemDB.VociLingua(5583, "record non sono stati importati perchè irregolari")
            Call Messaggio(TipoMsg.Exclamation, quest)
          End If
        Else
          Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Errore. Importazione dati fallita"))
        End If
      End If
    Catch ex As Exception
      ExceptionMessage(ex)
    Finally
      ' This also runs on the early exits before the progress bar was started.
      ProgressBar_Disattiva()
    End Try
  End Sub

  Private Sub mnuArchivio_Unisci_Wsx_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Unisci_Wsx.Click
    Dim origine As New DbArchivio
    Dim fileDB As String
    Try
      fileDB = File_GetName(systemDB.VociLingua(9999, "File contente i dati da importare"), "wsx")
      If fileDB = "" Then Exit Sub
      If ApriArchivio(origine, DataAccess.Database.DbType.MsAccess, 0, 0, fileDB, False) <= 0 Then Exit Sub
      ' UnisciArchivio closes origine itself, so it is not closed here after a successful open.
      UnisciArchivio(origine)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_Unisci_Db_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Unisci_Db.Click
    Dim origine As New DbArchivio
    Dim conn As New Connessione
    Dim codArchivio As Integer
    Dim nomeArchivio As String = ""
    Try
      If Not SceltaArchivioDb(conn, codArchivio, nomeArchivio) Then Exit Sub
      If ApriArchivio(origine, conn.tipo, conn.codice, codArchivio, nomeArchivio, False) <= 0 Then Exit Sub
      UnisciArchivio(origine)
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Importa nell'archivio corrente tutte le aziende e i lavoratori dell'archivio origine, poi lo chiude
  ''' </summary>
  Private Sub UnisciArchivio(ByVal origine As DbArchivio)
    Dim nr As Integer = 0
    Try
      ProgressBar_Attiva(30000, 1, False, "", False)
      ' Every company code and worker code of origine is fetched first, and the two lists are
      ' passed to ImportaDati. nr is filled by the call but is not reported here.
      If archivioDB.ImportaDati(origine, origine.GetElencoCodici("ElencoRec_ditte", 0), origine.GetElencoCodici("ElencoRec_lav", 0), nr) Then
        Call Messaggio(TipoMsg.Info, systemDB.VociLingua(9999, "Dati importati con successo"))
      Else
        Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Errore. Importazione dati fallita"))
      End If
    Finally
      ProgressBar_Disattiva()
      origine.ChiudiDB(True)
    End Try
  End Sub

  Private Sub mnuArchivio_Password_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Password.Click
    Dim pwd As New PwdChange
    Try
      pwd.tipoPwd = PwdType.Archivio
      ' The password dialog is told to change the archive password on behalf of the current user,
      ' identified by CF.
      pwd.userID = actUser.CF
      pwd.ShowDialog(Me)
      pwd.Dispose()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  Private Sub mnuArchivio_Esci_Click(sender As Object, e As EventArgs) Handles mnuArchivio_Esci.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Sceglie una connessione (ElencoConnessioni) e un archivio al suo interno (ElencoArchivi)
  ''' </summary>
  Private Function SceltaArchivioDb(ByRef conn As Connessione, ByRef codArchivio As Integer, ByRef nomeArchivio As String) As Boolean
    Dim elencoConn As New ElencoConnessioni
    Dim elencoArch As New ElencoArchivi
    Try
      elencoConn.modoSelezione = True
      elencoConn.ShowDialog(Me)
      ' conn is assigned even when the user picks nothing. A type of NoDb means no connection was
      ' chosen, and codiceScelto <= 0 means no archive was chosen; the archive code and name are
      ' written only on the True path.
      conn = elencoConn.connessioneScelta
      If conn.tipo = DataAccess.Database.DbType.NoDb Then Return False
      elencoArch.connessione = conn
      elencoArch.ShowDialog(Me)
      If elencoArch.codiceScelto <= 0 Then Return False
      codArchivio = elencoArch.codiceScelto
      nomeArchivio = elencoArch.nomeScelto
      Return True
    Finally
      elencoConn.Dispose()
      elencoArch.Dispose()
    End Try
  End Function

  '-------------------------------------------------------------------------
  ' Anagrafiche
  '-------------------------------------------------------------------------
  Private Sub mnuAnagrafiche_Ditte_Click(sender As Object, e As EventArgs) Handles mnuAnagrafiche_Ditte.Click, DitteToolStripButton.Click
    ApriElenco(Of ElencoDitte)("ElencoDitte")
  End Sub

  Private Sub mnuAnagrafiche_Lavoratori_Click(sender As Object, e As EventArgs) Handles mnuAnagrafiche_Lavoratori.Click, LavoratoriToolStripButton.Click
    ApriElenco(Of ElencoLavoratori)("ElencoLavoratori")
  End Sub

  Private Sub mnuAnagrafiche_Struttura_Click(sender As Object, e As EventArgs) Handles mnuAnagrafiche_Struttura.Click, StrutturaToolStripButton.Click
    ApriElenco(Of Struttura)("Struttura")
  End Sub

  ''' <summary>
  ''' Porta in primo piano la finestra già aperta con quel nome, altrimenti ne apre una nuova
  ''' </summary>
  Private Sub ApriElenco(Of T As {Form, New})(ByVal nome As String)
    Try
      ' An open child is matched by its Name, so nome must equal the Name the form of type T gives
      ' itself. Otherwise a second copy would open instead of the existing one being focused.
      For Each frm As Form In Me.MdiChildren
        If frm.Name = nome Then
          ' The window is restored first so that a minimized child becomes visible before it takes
          ' focus.
          frm.WindowState = FormWindowState.Normal
          frm.Focus()
          Exit Sub
        End If
      Next
      ' The New constraint on T allows this parameterless construction; the window becomes an MDI
      ' child of this form.
      Dim nuovo As New T
      nuovo.MdiParent = Me
      nuovo.Show()
    Catch ex As Exception
      ExceptionMessage(ex)
    End Try
  End Sub

  '-------------------------------------------------------------------------
  ' Utilità
  '-------------------------------------------------------------------------
  Private Sub mnuUtil_INT_Click(sender As Object, e As EventArgs) Handles mnuUtil_INT.Click
    ' Each utility list opens through ApriScheda with its form name and code 0.
    ApriScheda("Elenco_INT", 0)
  End Sub

  Private Sub mnuUtil_NDN_Click(sender As Object, e As EventArgs) Handles mnuUtil_NDN.Click
    ApriScheda("Elenco_NDN", 0)
  End Sub

  Private Sub mnuUtil_TXT_Click(sender As Object, e As EventArgs) Handles mnuUtil_TXT.Click
    ApriScheda("Elenco_TXT", 0)
  End Sub

  Private Sub mnuUtil_Tariffe_Click(sender As Object, e As EventArgs) Handles mnuUtil_Tariffe.Click
    ApriScheda("Elenco_Tariffe", 0)
  End Sub

  Private Sub mnuUtil_ElenchiLav_Click(sender As Object, e As EventArgs) Handles mnuUtil_ElenchiLav.Click
    ApriScheda("StampeElenchiLavoratori", 0)
  End Sub

  Private Sub mnuUtil_LogModifiche_Click(sender As Object, e As EventArgs) Handles mnuUtil_LogModifiche.Click
    ApriLogModifiche()
  End Sub

  Private Sub mnuUtil_ProgrAnnuale_Click(sender As Object, e As EventArgs) Handles mnuUtil_ProgrAnnuale.Click
    ProgrammazioneAnnuale()
  End Sub

  Private Sub mnuUtil_ProgrGruppi_Click(sender As Object, e As EventArgs) Handles mnuUtil_ProgrGruppi.Click
    ProgrammazioneGruppi()
  End Sub

End Class
