' Runs the menu commands of the company list form: each reads the DataGridElenco grid and hands
' the result to shared print, export or browsing routines. Most handlers collect the integer
' "Codice" of every selected row, in grid row order, into a list and pass that list on, warning
' and stopping when nothing is selected. The incomplete-companies list works differently: it scans
' every row, selected or not, and builds a header record and a detail record for stampaElenco.
' Handlers that change completion flags, and the data export when it succeeds, then call
' ButtonCerca_Click to reload the grid. A user-type gate blocks some worker prints. Every handler
' catches all exceptions and passes them to ExceptionMessage, so a failure ends only that command.
Partial Public Class ElencoDitte
    Inherits System.Windows.Forms.Form

#Region "Menu"

    ''' <summary>
    ''' Prints every grid row whose Visite_Complete cell is "N" as a one-page list, ignoring the
    ''' current selection; the page is headed by the extraction date and archive name, and if no row
    ''' matches the handler warns instead of printing.
    ''' </summary>
    Private Sub mnuProgDitta_Elenco_Click(sender As Object, e As EventArgs) Handles mnuProgDitta_Elenco.Click
        ' rTes holds the title, header lines and selection criteria, while rDet holds the rows;
        ' rDet is attached to rTes as its single page only once it has rows.
        Dim rTes As New Record_ElencoStampa_Tes
        Dim rDet As New Record_ElencoStampa_Det
        Dim titolo As String = ""

        Try
            'inizializza il record della stampa
            rTes.Reset(False)
            rDet.Reset(False)

            rTes.tipo = "elencoDitte"
            ' numColonne = 2 matches the two-element string array added for each qualifying row
            ' below.
            rTes.numColonne = 2
            rTes.titolo = systemDB.VociLingua(5210, "Elenco aziende")
            rDet.intestazioneElenco = systemDB.VociLingua(9999, "Aziende")

            ' Uses the culture's short date format, so only the date part is shown, whatever
            ' its length.
            titolo = systemDB.VociLingua(3770, "Estrazione del") & " " & Now.ToShortDateString()
            ' The date line is added first, so it comes before the archive line in righeTestata.
            rTes.righeTestata.Add(titolo)
            titolo = systemDB.VociLingua(3771, "Archivio") & ": " & archivioDB.NomeArchivioSenzaPath
            rTes.righeTestata.Add(titolo)

            ' The criteria line is fixed text because the filter applied below is fixed: only the
            ' Visite_Complete = "N" test is used.
            titolo = systemDB.VociLingua(9999, "Aziende non completate")
            rTes.criteriSel.Add(titolo)

            'ciclo d'inserimento delle ditte nel record
            Dim ok As Boolean
            ' Walks Rows rather than SelectedRows, so the printout reflects the whole current grid
            ' content.
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                ok = True

                'complete visite 
                ok = DataGridElenco.Rows(intI).Cells.Item("Visite_Complete").Value.ToString = "N"
                If ok Then
                    ' strCodici(1) declares indices 0 to 1, which gives two slots; only slot 0 is
                    ' filled, with the Gerarchia text, and slot 1 stays Nothing.
                    Dim strCodici(1) As String
                    strCodici(0) = DataGridElenco.Rows(intI).Cells.Item("Gerarchia").Value.ToString
                    ' A new array is created on each iteration, so every list entry is a separate
                    ' object rather than one array overwritten.
                    rDet.righeElenco.Add(strCodici)
                End If

            Next

            ' Example: three qualifying rows turn the default heading "Aziende" into "Aziende
            ' (3)", with three spaces before the count.
            If rDet.righeElenco.Count > 0 Then
                'conta i documenti
                rDet.intestazioneElenco &= "   (" & rDet.righeElenco.Count.ToString & ")"
                ' rDet is attached only in this branch, so an empty result never reaches
                ' stampaElenco.
                rTes.pagineRighe.Add(rDet)

                'stampa il la'output
                stampaElenco(rTes, True, False)
            Else
                ' Reached when the grid is empty or no row has Visite_Complete "N", because the
                ' loop then adds nothing.
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

        Catch ex As Exception
            ' Errors from reading cells, building the record or printing end the command here with
            ' a message.
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Marks the selected companies as completed in the archive and then reloads the grid; the
    ''' SetFalse handler below is identical except that it passes False.
    ''' </summary>
    Private Sub mnuProgDitta_SetTrue_Click(sender As Object, e As EventArgs) Handles mnuProgDitta_SetTrue.Click

        Dim id As Integer = 0
        Dim codiciDitte As New List(Of Integer)

        Try

            ' Stops before any archive call when no row is selected.
            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codiciDitte.Clear()
            ' Scanning Rows and testing Selected collects the codes in grid row order, whatever
            ' order the user picked them in.
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    ' CInt throws if a Codice cell cannot be converted; the exception reaches the
                    ' Catch before SetDitteCompletate runs, so no flag is written for any row.
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codiciDitte.Add(id)
                End If

            Next

            If codiciDitte.Count > 0 Then
                ' The whole list goes to the archive in one call, and the grid reload after it is
                ' reached only if the call returns without throwing.
                archivioDB.SetDitteCompletate(codiciDitte, True)
                ' riaggiorna
                ButtonCerca_Click(sender, e)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Clears the completed flag for the selected companies, reversing mnuProgDitta_SetTrue_Click
    ''' with the same selection check and loop.
    ''' </summary>
    Private Sub mnuProgDitta_SetFalse_Click(sender As Object, e As EventArgs) Handles mnuProgDitta_SetFalse.Click

        Dim id As Integer = 0
        Dim codiciDitte As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codiciDitte.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codiciDitte.Add(id)
                End If

            Next

            'reset ditte completate
            If codiciDitte.Count > 0 Then
                ' As in the True case, the reload follows only a call that returns normally.
                archivioDB.SetDitteCompletate(codiciDitte, False)
                ' riaggiorna
                ButtonCerca_Click(sender, e)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The print handlers pass a TipoStampa value to stampaRighe; this one, the three registro
    ''' esposti prints, the certificato and the giudizi list run for any user.
    ''' </summary>
    Private Sub mnuStampe_Relazione_Click(sender As Object, e As EventArgs) Handles mnuStampe_Relazione.Click

        Try

            stampaRighe(FunzioniStampa.TipoStampa.ditta_relazione)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub mnuStampe_RegEsposti_StampaElenco_Click(sender As Object, e As EventArgs) Handles mnuStampe_RegEsposti_StampaElenco.Click

        Try

            stampaRighe(FunzioniStampa.TipoStampa.ditta_registroEsposti_Elenco)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub mnuStampe_RegEsposti_StampaRegistro_Click(sender As Object, e As EventArgs) Handles mnuStampe_RegEsposti_StampaRegistro.Click

        Try

            stampaRighe(FunzioniStampa.TipoStampa.ditta_registroEsposti_Registro)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub mnuStampe_RegEsposti_StampaRichiestaAnnotazioni_Click(sender As Object, e As EventArgs) Handles mnuStampe_RegEsposti_StampaRichiestaAnnotazioni.Click
        Try

            stampaRighe(FunzioniStampa.TipoStampa.ditta_registroEsposti_Annotazioni)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuStampe_Certificato_Click(sender As Object, e As EventArgs) Handles mnuStampe_Certificato.Click

        Try

            stampaRighe(FunzioniStampa.TipoStampa.lav_certificato)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The DOSP, ultima visita and both cartella prints check the user type first and refuse with
    ''' the access-denied message.
    ''' </summary>
    Private Sub mnuStampe_DOSP_Click(sender As Object, e As EventArgs) Handles mnuStampe_DOSP.Click

        Try

            ' The comparison treats the enum's numeric order as a rank: any TipoUtente value above
            ' Amministratore_Light is refused, while that value and lower ones pass.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            stampaRighe(FunzioniStampa.TipoStampa.lav_DOSP)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same gate as the DOSP print, applied before the last-visit print.
    ''' </summary>
    Private Sub mnuStampe_UltimaVisita_Click(sender As Object, e As EventArgs) Handles mnuStampe_UltimaVisita.Click

        Try

            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            stampaRighe(FunzioniStampa.TipoStampa.lav_visita)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same gate again; the new and old cartella prints differ only in the TipoStampa value they
    ''' pass.
    ''' </summary>
    Private Sub mnuStampe_CartellaNew_Click(sender As Object, e As EventArgs) Handles mnuStampe_CartellaNew.Click

        Try

            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            stampaRighe(FunzioniStampa.TipoStampa.lav_cartellaSanitariaNew)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub mnuStampe_CartellaOld_Click(sender As Object, e As EventArgs) Handles mnuStampe_CartellaOld.Click

        Try

            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            stampaRighe(FunzioniStampa.TipoStampa.lav_cartellaSanitariaOld)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub mnuStampe_ElencoGiudizi_Click(sender As Object, e As EventArgs) Handles mnuStampe_ElencoGiudizi.Click

        Try

            stampaRighe(FunzioniStampa.TipoStampa.elencoGiudizi)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the selected company codes to StampaAnagraficaAziende with three fixed Boolean
    ''' arguments; a non-numeric Codice cell stops the command in the Catch before anything is
    ''' printed.
    ''' </summary>
    Private Sub mnuStampe_AnagDitte_Click(sender As Object, e As EventArgs) Handles mnuStampe_AnagDitte.Click

        Dim id As Integer = 0
        Dim codiciDitte As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codiciDitte.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codiciDitte.Add(id)
                End If

            Next

            'stampa le documentazioni
            If codiciDitte.Count > 0 Then StampaAnagraficaAziende(codiciDitte, False, True, False)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same selection pattern as the registry print, but the list goes to StampaTelAziende, which
    ''' takes two Boolean arguments instead of three.
    ''' </summary>
    Private Sub mnuStampe_TelDitte_Click(sender As Object, e As EventArgs) Handles mnuStampe_TelDitte.Click

        Dim id As Integer = 0
        Dim codiciDitte As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codiciDitte.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codiciDitte.Add(id)
                End If

            Next

            'stampa le documentazioni
            If codiciDitte.Count > 0 Then StampaTelAziende(codiciDitte, True, False)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Passes the selected codes to ApriProgrammazione with "D", the same value every
    ''' ApriPrestazioniEffettuate call in this form passes as its third argument.
    ''' </summary>
    Private Sub mnuUtil_Progr_Click(sender As Object, e As EventArgs) Handles mnuUtil_Progr.Click

        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next

            If codici.Count > 0 Then ApriProgrammazione("D", codici)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Exports data for the selected companies together with their workers, and reloads the grid
    ''' only when EsportazioneDati reports success.
    ''' </summary>
    Private Sub mnuUtil_Esporta_Click(sender As Object, e As EventArgs) Handles mnuUtil_Esporta.Click

        Dim id As Integer = 0
        Dim codiciDitte As New List(Of Integer)
        Dim codiciLavoratori As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codiciDitte.Clear()
            codiciLavoratori.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codiciDitte.Add(id)
                End If

            Next

            ' The worker codes are looked up from the company codes with the same GetElencoCodici
            ' arguments the statistical export uses, so both exports start from the same worker
            ' list.
            If codiciDitte.Count > 0 Then

                'crea l'elenco dei codici lavoratori
                codiciLavoratori = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", codiciDitte, #1/1/1900#, #1/1/1900#, "", False)

                ' A False result skips the reload and leaves the grid as it was.
                Dim ok As Boolean = EsportazioneDati(codiciDitte, codiciLavoratori)
                If ok Then
                    ' riaggiorna
                    ButtonCerca_Click(sender, e)
                End If
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The statistical export works on worker codes rather than company codes, and unlike the data
    ''' export it never reloads the grid afterwards.
    ''' </summary>
    Private Sub mnuUtil_EsportaStat_Click(sender As Object, e As EventArgs) Handles mnuUtil_EsportaStat.Click

        Dim id As Integer = 0
        Dim codiciDitte As New List(Of Integer)
        Dim codiciLavoratori As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codiciDitte.Clear()
            codiciLavoratori.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codiciDitte.Add(id)
                End If

            Next

            If codiciDitte.Count > 0 Then

                ' --------------------------------------------------
                ' crea l'elenco dei codici lavoratori in Lavoratori
                ' --------------------------------------------------
                codiciLavoratori = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", codiciDitte, #1/1/1900#, #1/1/1900#, "", False)

                ' Selected companies can still yield no workers, so this second check is needed
                ' after the row-selection check; without workers no export is attempted.
                If codiciLavoratori.Count = 0 Then
                    Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun lavoratore selezionato"))
                    Exit Sub
                End If

                Dim ok As Boolean = EsportazioneStat(codiciLavoratori)

            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub


    '#### PRESTAZIONI
    Private Sub mnuUtil_Prestazioni_Giudizi_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Giudizi.Click

        ' The seven prestazioni handlers from here on share one body and differ only in the first
        ' argument to ApriPrestazioniEffettuate: G, VI, E, VA, S, T and AL; each passes the
        ' selected codes and "D".
        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next

            If codici.Count > 0 Then ApriPrestazioniEffettuate("G", codici, "D")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same as the giudizi handler, but opens the list with "VI".
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Visite_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Visite.Click

        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next

            If codici.Count > 0 Then ApriPrestazioniEffettuate("VI", codici, "D")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same body, with "E" as the first argument.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Esami_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Esami.Click

        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next


            If codici.Count > 0 Then ApriPrestazioniEffettuate("E", codici, "D")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same body, with "VA" as the first argument.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Vaccinazioni_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Vaccinazioni.Click

        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next

            If codici.Count > 0 Then ApriPrestazioniEffettuate("VA", codici, "D")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same body, with "S" as the first argument.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Sopralluoghi_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Sopralluoghi.Click

        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next


            If codici.Count > 0 Then ApriPrestazioniEffettuate("S", codici, "D")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same body, with "T" as the first argument.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Fatturabili_Click(sender As Object, e As EventArgs) Handles mnuUtil_Prestazioni_Fatturabili.Click

        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next


            If codici.Count > 0 Then ApriPrestazioniEffettuate("T", codici, "D")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The last handler also calls ApriPrestazioniEffettuate, with "AL", so it keeps the same
    ''' selection check, row-order collection and exception handling as the prestazioni handlers
    ''' above.
    ''' </summary>
    Private Sub mnuUtil_Elenchi_AnamLav_Click(sender As Object, e As EventArgs) Handles mnuUtil_Elenchi_AnamLav.Click

        Dim id As Integer = 0
        Dim codici As New List(Of Integer)

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Call Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            'ciclo di selezione delle righe
            codici.Clear()
            For intI As Integer = 0 To DataGridElenco.Rows.Count - 1

                If DataGridElenco.Rows(intI).Selected Then
                    id = CInt(DataGridElenco.Rows(intI).Cells.Item("Codice").Value)
                    codici.Add(id)
                End If

            Next


            If codici.Count > 0 Then ApriPrestazioniEffettuate("AL", codici, "D")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

#End Region

#Region "DataGridView"


#End Region

End Class
