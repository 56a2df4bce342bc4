' Runs the main form's menu commands for archive maintenance, PR data, system options and user
' management. Most handlers follow one path: build a prompt from translated strings through
' systemDB.VociLingua, ask for confirmation with Messaggio, call archivioDB (the open data
' archive) or systemDB (the system database), then pick a success or error message from the sign
' of the returned integer. The threshold differs between handlers: some treat only values above
' zero as success, others only values below zero as failure. State shared across handlers includes
' archivioDB, systemDB, actUser and the form's cursor and progress bar. Each ProgressBar_Attiva
' call is matched by ProgressBar_Disattiva in a Finally block, so the bar is closed on every exit
' path.
Imports LR
Imports GestioneDB

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form
    '
    ' ====================================================================
    '      Form principale
    ' ====================================================================
    '
    Private Sub mnuManut_EliminaRimossi_Click(sender As System.Object, e As System.EventArgs) Handles mnuManut_EliminaRimossi.Click
        ' tmp receives the result of EliminaDisattivati, and only a value above zero is reported
        ' as success.
        Dim tmp As Integer
        Dim msg As String

        Try
            ' Access archives get an extra confirmation first, because the prompt tells the user
            ' that transactions are disabled there. Answering No leaves before anything is
            ' deleted.
            If archivioDB.TipoArchivio = DataAccess.Database.DbType.MsAccess Then
                msg = systemDB.VociLingua(9999, "ATTENZIONE")
                msg = msg & vbCrLf & systemDB.VociLingua(9999, "Per i DB Access sono disattivate le transazioni.")
                msg = msg & vbCrLf & systemDB.VociLingua(9999, "Hai fatto una copia di backup dell'archivio?")
                If Messaggio(TipoMsg.YesNo, msg) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            ' This second confirmation is asked for every archive type. Only Yes goes on to the
            ' deletion.
            msg = systemDB.VociLingua(9999, "Sei sicuro di voler eliminare tutti i record non attivi?")
            If Messaggio(TipoMsg.YesNo, msg) = MsgBoxResult.Yes Then

                tmp = archivioDB.EliminaDisattivati(True)
                ' A result of 0 and a negative result both show the error message. Only a strictly
                ' positive result shows the success text.
                If tmp > 0 Then
                    Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
                Else
                    Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
                End If

            End If

        Catch ex As Exception
            ' Exceptions from the dialogs or from the archive call are shown to the user through
            ' ExceptionMessage and are not rethrown.
            ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same confirm-then-delete flow as the inactive-record handler, but calls
    ''' EliminaOrfani and shows a wait cursor while it runs.
    ''' </summary>
    Private Sub mnuManut_EliminaOrfani_Click(sender As System.Object, e As System.EventArgs) Handles mnuManut_EliminaOrfani.Click

        ' The outer Try only exists so that its Finally resets the cursor. That Finally still runs
        ' when Exit Sub leaves from inside the inner Try.
        Try
            Dim tmp As Integer
            Dim msg As String

            Try

                If archivioDB.TipoArchivio = DataAccess.Database.DbType.MsAccess Then
                    msg = systemDB.VociLingua(9999, "ATTENZIONE")
                    msg = msg & vbCrLf & systemDB.VociLingua(9999, "Per i DB Access sono disattivate le transazioni.")
                    msg = msg & vbCrLf & systemDB.VociLingua(9999, "Hai fatto una copia di backup dell'archivio?")
                    If Messaggio(TipoMsg.YesNo, msg) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If

                msg = systemDB.VociLingua(9999, "Sei sicuro di voler eliminare tutti i record orfani?")
                If Messaggio(TipoMsg.YesNo, msg) = MsgBoxResult.Yes Then

                    ' The wait cursor is set only after both confirmations, so the dialogs appear
                    ' with the normal cursor.
                    Cursor = Cursors.WaitCursor
                    ' Uses the same rule as the inactive-record deletion: above zero is success,
                    ' and zero or below shows the error message.
                    tmp = archivioDB.EliminaOrfani(True)
                    If tmp > 0 Then
                        Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
                    Else
                        Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
                    End If

                End If

            Catch ex As Exception
                Call ExceptionMessage(ex)
            End Try

        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Imports data from a chosen .mdb file into a newly created destination archive. The
    ''' destination is either a .wsx file copied from a template or a new database. If the import
    ''' fails, the destination just created is closed and removed.
    ''' </summary>
    Private Sub mnuManut_ImportaExcel_Click(sender As System.Object, e As System.EventArgs) Handles mnuManut_ImportaExcel.Click
        Dim tipoDB As DataAccess.Database.DbType
        Dim indxConn As Integer
        Dim indxDB As Integer
        Dim tmp As Integer
        ' actDBOk gates each stage in turn. Once it is False, the later stages are skipped and the
        ' handler falls through to the Finally.
        Dim actDBOk As Boolean = True
        Dim fDati As String
        Dim actDB As String = ""
        Dim fileDB As String = ""
        Dim nr As Integer = 0
        Dim quest As String = ""

        Try

            ' ==== file de importare
            actDB = File_GetName(systemDB.VociLingua(9999, "File contente i dati da importare"), "mdb")
            ' An empty name from File_GetName means no source file was picked, so nothing else
            ' happens.
            If actDB = "" Then
                actDBOk = False
            End If

            ' ==== if file de export
            If actDBOk Then
                quest = systemDB.VociLingua(5652, "Vuoi come nuovo archivio un file .wsx [SI] o un database [NO] ?")
                ' Yes selects a .wsx file, Cancel aborts, and every other answer reaches Case Else
                ' and creates a new database.
                Select Case Messaggio(TipoMsg.YesNoCancel, quest)
                    Case MsgBoxResult.Cancel
                        actDBOk = False
                    Case MsgBoxResult.Yes
                        ' ============ file .wsx
                        fileDB = File_GetNewName(systemDB.VociLingua(1002, mnuArchivio_Nuovo.Text), "wsx")
                        If fileDB = "" Then
                            actDBOk = False
                        ElseIf actDB = fileDB Then
                            Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(5557, "Il nuovo archivio non può sovrascrivere il vecchio"))
                            actDBOk = False
                        End If
                        If actDBOk Then
                            ' The new .wsx archive is made by copying Prt.wsx from the application
                            ' folder over the chosen path, overwriting any existing file. It is
                            ' then opened as an Access archive.
                            fDati = My.Application.Info.DirectoryPath & "\Prt.wsx"
                            My.Computer.FileSystem.CopyFile(fDati, fileDB, True)
                            ' A result of zero or below from ApriArchivioDati marks the stage as
                            ' failed, and the import is skipped.
                            If ApriArchivioDati(DataAccess.Database.DbType.MsAccess, 0, 0, fileDB) <= 0 Then
                                actDBOk = False
                            End If
                        End If
                    Case Else
                        ' ============ nuovo db
                        If NuovoDB_Dati() <= 0 Then
                            actDBOk = False
                        End If
                End Select
            End If

            ' ============ Duplica db
            My.Application.DoEvents()
            ' The import also needs archivioDB to be connected, since the destination archive
            ' opened above becomes archivioDB.
            If actDBOk And archivioDB.IsConnesso Then
                ProgressBar_Attiva(30000, 1, False, "", False)
                ' nr starts at 0 and is read afterwards as the number of records that were
                ' rejected as irregular. For example, nr = 3 adds a warning after the success
                ' message.
                If archivioDB.ImportaArchivioExcel(actDB, nr) Then
                    Call Messaggio(TipoMsg.Info, systemDB.VociLingua(9999, "Dati importati con successo"))
                    If Not nr = 0 Then
                        quest = systemDB.VociLingua(5177, "ATTENZIONE") & vbCrLf
                        quest = quest & nr.ToString & " " & systemDB.VociLingua(5583, "record non sono stati importati perchè irregolari")
                        Call Messaggio(TipoMsg.Exclamation, quest)
                    End If
                Else
                    Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Errore. Importazione dati fallita"))
                    ' fileDB is set only in the .wsx branch, so it tells which kind of destination
                    ' to remove. A file is closed and then deleted from disk. A database is
                    ' dropped through EliminaDB instead.
                    If Not fileDB = "" Then
                        ' The archive is closed before DeleteFile so the file is no longer held
                        ' open by archivioDB when it is removed.
                        mnuArchivio_Chiudi_Click(sender, e)
                        My.Computer.FileSystem.DeleteFile(fileDB)
                    Else
                        ' The type and indices are read before mnuArchivio_Chiudi_Click runs,
                        ' because they come from archivioDB and are needed after it has been
                        ' closed.
                        tipoDB = archivioDB.TipoArchivio
                        indxConn = archivioDB.IndiceConnessione
                        indxDB = archivioDB.IndiceArchivio
                        mnuArchivio_Chiudi_Click(sender, e)
                        tmp = EliminaDB(tipoDB, indxConn, indxDB)
                    End If
                End If
            End If

        Catch ex As Exception
            Call ExceptionMessage(ex)

        Finally
            ' Runs on every path, including the ones where the progress bar was never started
            ' because an earlier stage failed.
            ProgressBar_Disattiva()
        End Try

    End Sub
    ''' <summary>
    ''' Exports archive data into a separate Access file whose name must end in ExportLeo.mdb. The
    ''' file is opened in its own Database object, its Leonardo table is emptied, and then
    ''' archivioDB.EsportaDatiLeo writes into it.
    ''' </summary>
    Private Sub mnuManut_EsportaLeonardo_Click(sender As System.Object, e As System.EventArgs) Handles mnuManut_EsportaLeonardo.Click
        Dim actDb As New DataAccess.Database
        Dim actDbOk As Boolean = True
        Dim fDati As String = ""
        Dim sql As String = ""
        Dim indice As Short = 0
        Dim esito As Boolean = False

        Try

            ' ==== file de importare
            fDati = File_GetName(systemDB.VociLingua(1002, "File export Leo"), "mdb")
            ' EndsWith here is case-sensitive. Any other file name, including the result of a
            ' cancelled picker, leaves silently without a message.
            If Not fDati.EndsWith("ExportLeo.mdb") Then
                Exit Sub
            End If
            ' ApriFileAccess opens the chosen file into actDb, and a result of zero or below is
            ' treated as incompatible. actDb is closed even on this failure path.
            indice = ApriFileAccess(actDb, fDati, "mdb")
            If indice <= 0 Then
                actDb.Chiudi()
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                Exit Sub
            End If

            ' ==== Cancella tabella Leonardo 
            Cursor = Cursors.WaitCursor
            sql = "DELETE FROM Leonardo"
            ' Only a negative result from EseguiComando aborts. A zero, for example from a
            ' Leonardo table that was already empty, lets the export continue.
            If actDb.EseguiComando(sql) < 0 Then
                actDb.Chiudi()
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                Exit Sub
            End If

            ' ==== Esegue l'export
            esito = archivioDB.EsportaDatiLeo(actDb)
            ' actDb is closed before the outcome message is shown, whether or not the export
            ' succeeded.
            actDb.Chiudi()
            If esito Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
            Else
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            End If

        Catch ex As Exception
            Call ExceptionMessage(ex)
            ' Closes actDb on the exception path too, since the normal Chiudi calls above are
            ' skipped when an exception is thrown.
            actDb.Chiudi()
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub mnuPR_Esplora_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Esplora.Click
        Dim c As resCascata

        Try
            c = goCascata(TipoCascata.PR, "", "1", False)
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Each of the four PR_Edit handlers sets codice to 0 and differs only in the tipo letter ("L",
    ''' "M", "R", "E"). The dialog is modal, owned by this form, and disposed once it closes.
    ''' </summary>
    Private Sub mnuPR_Modifica_Aziende_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Modifica_Aziende.Click
        Dim af As New PR_Edit

        Try
            af.tipo = "L"
            af.codice = 0
            af.ShowDialog(Me)
            af.Dispose()
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same as the handler above, with tipo "M".
    ''' </summary>
    Private Sub mnuPR_Modifica_Mansioni_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Modifica_Mansioni.Click
        Dim af As New PR_Edit

        Try
            af.tipo = "M"
            af.codice = 0
            af.ShowDialog(Me)
            af.Dispose()
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, with tipo "R".
    ''' </summary>
    Private Sub mnuPR_Modifica_Rischi_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Modifica_Rischi.Click
        Dim af As New PR_Edit

        Try
            af.tipo = "R"
            af.codice = 0
            af.ShowDialog(Me)
            af.Dispose()
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern, with tipo "E".
    ''' </summary>
    Private Sub mnuPR_Modifica_Esami_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Modifica_Esami.Click
        Dim af As New PR_Edit

        Try
            af.tipo = "E"
            af.codice = 0
            af.ShowDialog(Me)
            af.Dispose()
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Updates archive protocols from PR data with the argument "D". It does nothing at all if no
    ''' archive is connected, and it asks for confirmation because the change cannot be undone.
    ''' </summary>
    Private Sub mnuPR_Archivio_da_PR_Aziende_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Archivio_da_PR_Aziende.Click
        Dim msg As String

        Try
            If Not archivioDB.IsConnesso Then Exit Sub
            msg = systemDB.VociLingua(2077, "ATTENZIONE. L'operazione è irreversibile. Proseguire?")
            If Messaggio(TipoMsg.YesNo, msg) = MsgBoxResult.No Then Exit Sub
            ProgressBar_Attiva(1000, 1, False, "", False)
            ' Only a negative result counts as an error here, so a result of 0 shows the success
            ' message.
            If archivioDB.AggiornaProtocolliDaPR("D") < 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            Else
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ProgressBar_Disattiva()
        End Try

    End Sub
    ''' <summary>
    ''' Identical to the handler above except that it passes "L" to AggiornaProtocolliDaPR.
    ''' </summary>
    Private Sub mnuPR_Archivio_da_PR_Lavoratori_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Archivio_da_PR_Lavoratori.Click
        Dim msg As String

        Try
            If Not archivioDB.IsConnesso Then Exit Sub
            msg = systemDB.VociLingua(2077, "ATTENZIONE. L'operazione è irreversibile. Proseguire?")
            If Messaggio(TipoMsg.YesNo, msg) = MsgBoxResult.No Then Exit Sub
            ProgressBar_Attiva(1000, 1, False, "", False)
            If archivioDB.AggiornaProtocolliDaPR("L") < 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            Else
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ProgressBar_Disattiva()
        End Try

    End Sub
    ''' <summary>
    ''' Both archive-import handlers share ImportaPR_da_Archivio and differ only in the source kind
    ''' passed to it: "wsx" here and "db" below.
    ''' </summary>
    Private Sub mnuPR_ImportaDaArchivio_WXS_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_ImportaDaArchivio_WXS.Click

        ImportaPR_da_Archivio("wsx")

    End Sub
    Private Sub mnuPR_ImportaDaArchivio_DB_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_ImportaDaArchivio_DB.Click

        ImportaPR_da_Archivio("db")

    End Sub
    ''' <summary>
    ''' Reads PR records from a file into two lists through FileWpr_Leggi, then hands them to
    ''' systemDB.PR_Importa.
    ''' </summary>
    Private Sub mnuPR_Importa_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Importa.Click
        Dim listaLib As New List(Of Record_PR_Lib)
        Dim listaLink As New List(Of Record_PR_Link)

        Try
            Dim esito As Integer

            ProgressBar_Attiva(1000, 1, False, "", False)

            esito = FileWpr_Leggi(listaLib, listaLink)
            ' esito is reused across both steps, and the import is skipped unless the read
            ' returned a positive value. For example, a read result of 0 skips PR_Importa and
            ' shows the error message.
            If esito > 0 Then esito = systemDB.PR_Importa(listaLib, listaLink)
            If esito <= 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            Else
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ProgressBar_Disattiva()
        End Try

    End Sub
    ''' <summary>
    ''' Exports the PR data of one company chosen in the cascade view to a file. systemDB.PR_Esporta
    ''' fills the two lists and FileWpr_Scrivi writes them out.
    ''' </summary>
    Private Sub mnuPR_Esporta_Click(sender As System.Object, e As System.EventArgs) Handles mnuPR_Esporta.Click
        Dim esito As Integer
        Dim listaLib As New List(Of Record_PR_Lib)
        Dim listaLink As New List(Of Record_PR_Link)
        Dim idAzienda As Integer = 0
        Dim c As resCascata

        Try
            c = goCascata(TipoCascata.DR, "", "2", False)
            ' A selection is accepted only when goCascata returns esito 0 and codice2 "L". In that
            ' case codice1 is converted with CInt, and a non-numeric value throws and reaches the
            ' Catch.
            If c.esito = 0 Then
                If c.codice2 = "L" Then
                    idAzienda = CInt(c.codice1)
                End If
            End If
            ' idAzienda stays 0 unless the selection was accepted, so 0 means no usable company
            ' was picked.
            If idAzienda = 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2073, "Nessuna azienda/reparto selezionata."))
                Exit Sub
            End If

            ProgressBar_Attiva(1000, 1, False, "", False)

            esito = systemDB.PR_Esporta(idAzienda, listaLib, listaLink, 0, "L")
            ' The file is written only when PR_Esporta returned a positive value.
            If esito > 0 Then esito = FileWpr_Scrivi(listaLib, listaLink)
            ' Here only negative values count as failure, while the import handler above also
            ' rejects zero.
            If esito < 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            Else
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2071, "Operazione terminata con successo"))
            End If

        Catch ex As Exception
            Call ExceptionMessage(ex)
        Finally
            ProgressBar_Disattiva()
        End Try

    End Sub
    Private Sub mnuSistema_Visualizza_Toolbar_Click(sender As System.Object, e As System.EventArgs) Handles mnuSistema_Visualizza_Toolbar.Click
        ' The toolbar's visibility follows the item's Checked state as it stands when the Click
        ' event runs.
        ToolStrip.Visible = mnuSistema_Visualizza_Toolbar.Checked
    End Sub
    Private Sub mnuSistema_Visualizza_Statusbar_Click(sender As System.Object, e As System.EventArgs) Handles mnuSistema_Visualizza_Statusbar.Click
        StatusStrip.Visible = mnuSistema_Visualizza_Statusbar.Checked
    End Sub
    Private Sub mnuSistema_Opzioni_CertificatoEvravel_Click(sender As System.Object, e As System.EventArgs) Handles mnuSistema_Opzioni_CertificatoEvravel.Click
        ' This option is kept only in the VersioniCustom.CertCustZentario flag. It is not written
        ' to systemDB like the options below.
        VersioniCustom.CertCustZentario = mnuSistema_Opzioni_CertificatoEvravel.Checked
    End Sub
    ''' <summary>
    ''' Each option handler maps the item's check state to "S" or "N" and stores it in systemDB
    ''' under its own ParamType key through the default indexer.
    ''' </summary>
    Private Sub mnuSistema_Opzioni_Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Test.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Test.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.LocTest) = tmp

    End Sub
    ''' <summary>
    ''' Unlike the S/N options, the classic theme is stored as "CL" when checked and as an empty
    ''' string when unchecked.
    ''' </summary>
    Private Sub mnuSistema_Opzioni_TemaClassic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_TemaClassic.Click
        Dim tmp As String

        If mnuSistema_Opzioni_TemaClassic.Checked Then
            tmp = "CL"
        Else
            tmp = ""
        End If
        systemDB(DbSistema.ParamType.LocTemaVisuale) = tmp

    End Sub
    ''' <summary>
    ''' Same S/N mapping as the other options, stored under SysBloccaMenuCascata.
    ''' </summary>
    Private Sub mnuSistema_Opzioni_BloccaCascata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_BloccaCascata.Click
        Dim tmp As String

        If mnuSistema_Opzioni_BloccaCascata.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_BloccaTrad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_BloccaTrad.Click
        Dim tmp As String

        If mnuSistema_Opzioni_BloccaTrad.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaTradContenuti) = tmp

    End Sub
    ''' <summary>
    ''' Same S/N mapping, stored under SysBloccaDataStampa.
    ''' </summary>
    Private Sub mnuSistema_Opzioni_OmettiDataStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_OmettiDataStampa.Click
        Dim tmp As String

        If mnuSistema_Opzioni_OmettiDataStampa.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaDataStampa) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_Protocollo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_Protocollo.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_Protocollo.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoProtocollo) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_UltimiEsami_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_UltimiEsami.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_UltimiEsami.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoUltimiEsami) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_Date_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_Date.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_Date.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoDate) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_ProxScadenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_ProxScadenza.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_ProxScadenza.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoProxScad) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_NumPagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_NumPagina.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_NumPagina.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoNumPag) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_FirmaLav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_FirmaLav.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_FirmaLav.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoFirmaLav) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_Residenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_Residenza.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_Residenza.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoResidenza) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_Certificato_RapportoLav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_Certificato_RapportoLav.Click
        Dim tmp As String

        If mnuSistema_Opzioni_Certificato_RapportoLav.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCertificatoRapportoLav) = tmp

    End Sub
    Private Sub mnuSistema_Opzioni_CartSan_FirmaLav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_CartSan_FirmaLav.Click
        Dim tmp As String

        If mnuSistema_Opzioni_CartSan_FirmaLav.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysBloccaCartSanFirmaLav) = tmp

    End Sub
    ''' <summary>
    ''' Same S/N mapping, stored under SysContaLavLivelliInf.
    ''' </summary>
    Private Sub mnuSistema_Opzioni_ContaLavLivelliInf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Opzioni_ContaLavLivelliInf.Click
        Dim tmp As String

        If mnuSistema_Opzioni_ContaLavLivelliInf.Checked Then
            tmp = "S"
        Else
            tmp = "N"
        End If
        systemDB(DbSistema.ParamType.SysContaLavLivelliInf) = tmp

    End Sub
    Private Sub mnuSistema_Lingua_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_Lingua.SelectedIndexChanged
        Dim i As Integer

        ' Selection changes are ignored while _flagAggiornamentoLingua is True.
        If Not _flagAggiornamentoLingua Then
            i = mnuSistema_Lingua.SelectedIndex
            ' The list index starts at 0 and the language index at 1, so the first entry (index 0)
            ' selects language 1.
            systemDB.LinguaCorrenteIndice = CShort(i + 1)
            ' LeggiLabel reloads the form's texts in the newly selected language.
            LeggiLabel()
        End If

    End Sub
    ''' <summary>
    ''' Switches the system database between a remote DBMS and the local Sistema.mdb, after a prompt
    ''' that describes the current setting.
    ''' </summary>
    Private Sub mnuSistema_DbSistema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSistema_DbSistema.Click
        Dim esito As Integer = 0
        Dim msg As String
        Dim descr As String

        Try
            descr = systemDB.getRemDB_descr
            ' The prompt depends only on whether getRemDB_descr equals "RemSysDB". Any other value
            ' is described as the local file.
            If descr = "RemSysDB" Then
                msg = systemDB.VociLingua(5643, "Il database di sistema attuale è un DBMS remoto.")
                msg = msg & vbCrLf & systemDB.VociLingua(5645, "Utilizzare al suo posto il file locale Sistema.mdb?")
            Else
                msg = systemDB.VociLingua(5644, "Il database di sistema attuale è il file locale Sistema.mdb.")
                msg = msg & vbCrLf & systemDB.VociLingua(5646, "Utilizzare al suo posto un DBMS remoto?")
            End If

            If Messaggio(TipoMsg.YesNo, msg) = MsgBoxResult.No Then
                Exit Sub
            End If

            esito = systemDB.CambiaRemDB()
            ' A positive result asks the user to restart the application, a negative result shows
            ' the error message, and 0 shows nothing.
            If esito > 0 Then
                Call Messaggio(TipoMsg.Info, systemDB.VociLingua(5647, "Riavviare l'applicazione per rendere effettivo il cambiamento."))
            ElseIf esito < 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            End If

        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub mnuSistema_Utenti_Click(sender As System.Object, e As System.EventArgs) Handles mnuSistema_Utenti.Click
        Dim af As New ElencoUtenti

        Try
            af.ShowDialog(Me)
            af.Dispose()
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' After the user dialog closes, the record is read again from systemDB so the in-memory
    ''' actUser picks up any change to the two stamp fields. No other fields are copied back.
    ''' </summary>
    Private Sub mnuSistema_DatiUtente_Click(sender As System.Object, e As System.EventArgs) Handles mnuSistema_DatiUtente.Click
        Dim af As New UtenteEdit
        Dim datiUtente As New Utente

        Try
            af.userName = actUser.UserID
            af.ShowDialog(Me)

            datiUtente = systemDB.Table_Utenti_Get(actUser.UserID)
            actUser.Timbro1 = datiUtente.Timbro1
            actUser.Timbro2 = datiUtente.Timbro2

            af.Dispose()
        Catch ex As Exception
            Call ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub mnuSistema_Password_Click(sender As System.Object, e As System.EventArgs) Handles mnuSistema_Password.Click
        ' Opens the password dialog for the current user. It has no Try, so exceptions from the
        ' dialog propagate to the caller.
        Dim pwd As New PwdChange

        pwd.tipoPwd = PwdType.Utente
        pwd.userID = actUser.UserID
        pwd.ShowDialog(Me)
        pwd.Dispose()

    End Sub
    Private Sub mnuSistema_Login_Click(sender As System.Object, e As System.EventArgs) Handles mnuSistema_Login.Click

        ' UserLogin runs the login flow again from the menu.
        UserLogin()

    End Sub

End Class
