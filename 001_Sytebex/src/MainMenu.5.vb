Partial Public Class MainMenu

    ''' <summary>
    ''' Importa nella libreria dei profili di rischio aziende, mansioni e rischi di un archivio
    ''' (tipo "wsx": file .wsx; "db": archivio di una connessione a database server).
    ''' </summary>
    Private Sub ImportaPR_da_Archivio(ByVal tipo As String)
        ' origine is created before Try so that Finally can close it on every exit, including the
        ' early Exit Sub taken when no file or archive is chosen.
        Dim origine As New DbArchivio
        Dim listaLib As New List(Of Record_PR_Lib)
        Dim listaLink As New List(Of Record_PR_Link)
        Dim esito As Integer = 0

        Try
            If tipo = "wsx" Then
                Dim nomeFile As String = File_GetName(systemDB.VociLingua(1003, "Apri archivio"), "wsx")
                If nomeFile = "" Then Exit Sub
                If ApriArchivio(origine, DataAccess.Database.DbType.MsAccess, 0, 0, nomeFile, False) <= 0 Then Exit Sub
            Else
                Dim conn As New Connessione
                Dim codice As Integer
                Dim nome As String = ""
                If Not SceltaArchivioDb(conn, codice, nome) Then Exit Sub
                If ApriArchivio(origine, conn.tipo, conn.codice, codice, nome, False) <= 0 Then Exit Sub
            End If

            ProgressBar_Attiva(1000, 1, False, "", False)
            ' The source is closed as soon as the profiles are extracted, before PR_Importa writes
            ' them into systemDB. The import runs only when extraction returns a positive result,
            ' and the final result picks the message.
            esito = origine.EstrapolaPR_DaArchivio(listaLib, listaLink)
            origine.ChiudiDB(True)
            If esito > 0 Then esito = systemDB.PR_Importa(listaLib, listaLink)
            If esito <= 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            Else
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            origine.ChiudiDB(True)
            ' The progress bar is switched off here even on the early exits, where it was never
            ' started.
            ProgressBar_Disattiva()
        End Try

    End Sub

End Class
