' Handles the company list form's context menu actions on the rows selected in DataGridElenco.
' Most actions scan the grid, collect the integer Codice of each selected row in row order, and
' pass that list to a FunzioniLoc, FunzioniStampa or archivioDB routine for reports, attachments,
' activation state or next due date. Handlers that change stored data call ButtonCerca_Click
' afterwards. A second group works on the Visite_Inizio column, where DBNull is treated as 1
' January 1900. The CellFormatting handler colours that column when the scadenza_ditta custom
' permission is granted, and three menu items replace the grid selection by expired, empty or
' in-range dates, which the list actions then read. Every handler traps exceptions and reports
' them through FunzioniGen.ExceptionMessage.
Partial Public Class ElencoDitte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the performed-services view with "I" as the first argument for the selected companies.
    ''' The same shape repeats in the list-based handlers below: an empty-selection warning, a scan
    ''' of every row, a list of IDs, and a call made only when that list is not empty.
    ''' </summary>
    Private Sub mnuUtil_Elenchi_Infortuni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUtil_Elenchi_Infortuni.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)

        Try
            ' SelectedRows is only checked for emptiness. The IDs are gathered below by testing
            ' Selected on each row, so the list follows grid row order rather than the order in
            ' which rows were clicked.
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ' CInt throws if a selected row's Codice is DBNull or not numeric. Control
                    ' then jumps to the Catch, which reports the error, so the callee below is
                    ' never reached with a partial list.
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            ' The earlier check already implies at least one selected row; this guard still
            ' ensures an empty list never reaches the callee.
            If ListaElenco.Count > 0 Then
                FunzioniLoc.ApriPrestazioniEffettuate("I", ListaElenco, "D")
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as the previous handler, passing "AR" instead of "I" as the first argument to
    ''' ApriPrestazioniEffettuate; the trailing "D" is the same in both.
    ''' </summary>
    Private Sub mnuUtil_Elenchi_AccertRichiesti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUtil_Elenchi_AccertRichiesti.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                FunzioniLoc.ApriPrestazioniEffettuate("AR", ListaElenco, "D")
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Same row scan, then hands the ID list to ApriGestioneAllegati with "D" as the first
    ''' argument, the reverse argument order of ApriPrestazioniEffettuate.
    ''' </summary>
    Private Sub mnuUtil_Allegati_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUtil_Allegati.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                FunzioniLoc.ApriGestioneAllegati("D", ListaElenco)
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Passes the selected IDs straight to Allegato3B, with no mode or flag argument.
    ''' </summary>
    Private Sub mnuUtil_Allegato_3b_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUtil_Allegato_3b.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If


            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                FunzioniLoc.Allegato3B(ListaElenco)
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sends the flag "N" with the selected IDs to Ri_Dis_Attiva_Elenchi, together with a freshly
    ''' cleared Listaerrori list.
    ''' </summary>
    Private Sub mnuUtil_Rimuovi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUtil_Rimuovi.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)
        Dim Listaerrori As New List(Of Integer)
        Dim Err_Gen As Integer

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()
            Listaerrori.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                Err_Gen = FunzioniLoc.archivioDB.Ri_Dis_Attiva_Elenchi("N", ListaElenco, Listaerrori)   ' disattivo
                ' Called with this handler's own sender and e once the archive call has returned;
                ' if the archive call throws, the Catch is reached first and this line is skipped.
                Me.ButtonCerca_Click(sender, e)
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Mirror of the removal handler, differing only in the "S" flag passed to
    ''' Ri_Dis_Attiva_Elenchi.
    ''' </summary>
    Private Sub mnuUtil_Ripristina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUtil_Ripristina.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)
        Dim Listaerrori As New List(Of Integer)
        Dim Err_Gen As Integer

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()
            Listaerrori.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                Err_Gen = FunzioniLoc.archivioDB.Ri_Dis_Attiva_Elenchi("S", ListaElenco, Listaerrori)    'attivo
                Me.ButtonCerca_Click(sender, e)
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Raised for each cell being painted, so the Visite_Inizio colour is recomputed from its row's
    ''' value whenever any cell of that row is formatted, not just that column.
    ''' </summary>
    Private Sub DataGridElenco_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridElenco.CellFormatting

        Dim indice As Integer
        Dim Riga As DataGridViewRow

        Dim data_inizio_Scadenza As DateTime

        Try
            indice = e.RowIndex

            ' Without the scadenza_ditta custom permission the handler returns before touching any
            ' style, leaving the column in its default colours.
            If VersioniCustom.CustPermesso("scadenza_ditta") = False Then Exit Sub

            ' Header cells arrive with RowIndex -1, which would make Rows(indice) throw.
            If indice >= 0 Then
                Riga = Me.DataGridElenco.Rows(indice)

                ' 1 January 1900 stands for "no date". A DBNull cell keeps it, and a cell that
                ' actually stores that date is treated exactly the same way.
                data_inizio_Scadenza = New DateTime(1900, 1, 1)
                If IsDBNull(Riga.Cells("Visite_Inizio").Value) = False Then
                    data_inizio_Scadenza = CDate(Riga.Cells("Visite_Inizio").Value)
                End If

                ' Orange for no date, red for anything earlier than the current moment, white
                ' otherwise. Now includes the time, so a value of today at 00:00 checked at 10:30
                ' is already red, while tomorrow's date stays white.
                If data_inizio_Scadenza = New DateTime(1900, 1, 1) Then
                    Riga.Cells("Visite_Inizio").Style.BackColor = Color.Orange
                ElseIf data_inizio_Scadenza < Now Then
                    Riga.Cells("Visite_Inizio").Style.BackColor = Color.Red
                Else
                    Riga.Cells("Visite_Inizio").Style.BackColor = Color.White
                End If
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the whole selection: Selected is assigned on every row, so rows picked earlier are
    ''' deselected unless they qualify.
    ''' </summary>
    Private Sub mnuScadenzaDitta_Sel_scadute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Sel_scadute.Click

        Dim riga As DataGridViewRow
        Dim data_inizio_Scadenza As DateTime
        Dim Nriga As Integer

        Try
            For Nriga = 0 To Me.DataGridElenco.Rows.Count - 1
                riga = Me.DataGridElenco.Rows(Nriga)
                data_inizio_Scadenza = New DateTime(1900, 1, 1)
                If IsDBNull(riga.Cells("Visite_Inizio").Value) = False Then data_inizio_Scadenza = CDate(riga.Cells("Visite_Inizio").Value)
                ' A row is selected only when its date is before Now and is not the 1900
                ' placeholder. Empty rows would otherwise compare as past, so the second term is
                ' what keeps them out.
                Me.DataGridElenco.Rows(Nriga).Selected = ((data_inizio_Scadenza < Now) And (data_inizio_Scadenza <> New DateTime(1900, 1, 1)))
            Next

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Selects exactly the rows with no visit date, either DBNull or the 1900 placeholder, and
    ''' deselects all the others.
    ''' </summary>
    Private Sub mnuScadenzaDitta_Sel_vuote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Sel_vuote.Click

        Dim riga As DataGridViewRow
        Dim data_inizio_Scadenza As DateTime
        Dim Nriga As Integer

        Try
            For Nriga = 0 To Me.DataGridElenco.Rows.Count - 1
                riga = Me.DataGridElenco.Rows(Nriga)
                data_inizio_Scadenza = New DateTime(1900, 1, 1)
                If IsDBNull(riga.Cells("Visite_Inizio").Value) = False Then data_inizio_Scadenza = CDate(riga.Cells("Visite_Inizio").Value)
                Me.DataGridElenco.Rows(Nriga).Selected = (data_inizio_Scadenza = New DateTime(1900, 1, 1))
            Next

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub mnuScadenzaDitta_Sel_periodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Sel_periodo.Click

        Dim data_ini As New DateTime(1900, 1, 1)
        Dim data_fine As New DateTime(1900, 1, 1)
        Dim riga As DataGridViewRow
        Dim data_inizio_Scadenza As DateTime
        Dim Nriga As Integer

        Try
            ' InputIntervallo is expected to fill both bounds. If either still holds the 1900
            ' placeholder afterwards, the handler exits with the current selection left untouched.
            FunzioniLoc.InputIntervallo(data_ini, data_fine, 1)
            If (data_ini = New DateTime(1900, 1, 1)) Or (data_fine = New DateTime(1900, 1, 1)) Then
                Exit Sub
            End If

            For Nriga = 0 To Me.DataGridElenco.Rows.Count - 1
                riga = Me.DataGridElenco.Rows(Nriga)
                data_inizio_Scadenza = New DateTime(1900, 1, 1)
                If IsDBNull(riga.Cells("Visite_Inizio").Value) = False Then data_inizio_Scadenza = CDate(riga.Cells("Visite_Inizio").Value)
                ' Both bounds are exclusive. With a range from 1 March to 31 March, a date of
                ' exactly 1 March 00:00 or 31 March 00:00 is not selected. Empty dates are never
                ' selected, whatever the range.
                Me.DataGridElenco.Rows(Nriga).Selected = (data_inizio_Scadenza > data_ini) And (data_inizio_Scadenza < data_fine) And (data_inizio_Scadenza <> New DateTime(1900, 1, 1))
            Next

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds a two-column printout of the selected companies. A header record carries the title,
    ''' extraction date, archive name and one criteria line, and a single detail page holds one row
    ''' per selected grid row.
    ''' </summary>
    Private Sub mnuScadenzaDitta_Stampa_ditte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Stampa_ditte.Click

        Dim elencoStampa_Tes As New FunzioniLoc.Record_ElencoStampa_Tes
        Dim Dati_da_stampare As String = ""
        Dim elencoStampa_Det As New FunzioniLoc.Record_ElencoStampa_Det
        Dim riga(-1) As String
        Dim num_lav As Integer

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            elencoStampa_Tes.Reset(False)
            elencoStampa_Det.Reset(False)

            elencoStampa_Tes.tipo = "elencoDitte"
            elencoStampa_Tes.numColonne = 2
            elencoStampa_Tes.titolo = FunzioniLoc.systemDB.VociLingua(5210, "Menu gestione Aziende")
            elencoStampa_Det.intestazioneElenco = FunzioniLoc.systemDB.VociLingua(9999, "Aziende")
            ' The extraction line uses today's date only, in the short date pattern, with no time
            ' part.
            Dati_da_stampare = FunzioniLoc.systemDB.VociLingua(3770, "Estrazione del") & " " & Now.Date.ToShortDateString
            elencoStampa_Tes.righeTestata.Add(Dati_da_stampare)
            Dati_da_stampare = FunzioniLoc.systemDB.VociLingua(3771, "Archivio") & ": " & FunzioniLoc.archivioDB.NomeArchivioSenzaPath
            elencoStampa_Tes.righeTestata.Add(Dati_da_stampare)

            Dati_da_stampare = FunzioniLoc.systemDB.VociLingua(9999, "Aziende da visitare")
            elencoStampa_Tes.criteriSel.Add(Dati_da_stampare)

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    num_lav = 0
                    ' ReDim allocates a fresh two-element array for every selected row.
                    ' righeElenco stores the array reference, so reusing one array would make
                    ' every printed row show the last company.
                    ReDim riga(2 - 1)
                    riga(0) = Me.DataGridElenco.Rows(n).Cells("Gerarchia").Value.ToString
                    Dati_da_stampare = FunzioniLoc.systemDB.VociLingua(9999, "Data visita") & " "

                    If Not IsDBNull(Me.DataGridElenco.Rows(n).Cells("Visite_Inizio").Value) Then
                        ' The stored visit date is printed whole, in the culture's short date
                        ' pattern.
                        Dati_da_stampare &= CDate(Me.DataGridElenco.Rows(n).Cells("Visite_Inizio").Value).ToShortDateString
                    Else
                        ' A missing visit date prints as a run of underscores in place of the
                        ' date.
                        Dati_da_stampare &= "_________"
                    End If
                    ' The worker count is the sum of the M and F cells; for example, M = 3 and F =
                    ' 2 gives "... - 5 lavoratori".
                    num_lav = CInt(Me.DataGridElenco.Rows(n).Cells("M").Value) + CInt(Me.DataGridElenco.Rows(n).Cells("F").Value)
                    Dati_da_stampare = Dati_da_stampare & " - " & num_lav.ToString & " " & FunzioniLoc.systemDB.VociLingua(9999, "lavoratori")
                    riga(1) = (Dati_da_stampare)
                    elencoStampa_Det.righeElenco.Add(riga)
                End If
            Next

            ' Nothing is printed when no row was added. Otherwise the row count is appended to the
            ' page heading, so four companies give "Aziende   (4)", and the page is attached to
            ' the header record before it is printed.
            If elencoStampa_Det.righeElenco.Count > 0 Then
                elencoStampa_Det.intestazioneElenco &= "   (" & elencoStampa_Det.righeElenco.Count.ToString & ")"
                elencoStampa_Tes.pagineRighe.Add(elencoStampa_Det)
                FunzioniStampa.stampaElenco(elencoStampa_Tes, True, False)
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Hands the selected IDs to StampaAnagraficaAziende with fixed values for its three Boolean
    ''' flags.
    ''' </summary>
    Private Sub mnuScadenzaDitta_Stampa_ditteLav_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Stampa_ditteLav.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                FunzioniStampa.StampaAnagraficaAziende(ListaElenco, True, True, False)  ' stampo in input  , con lavoratori
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sets an explicit next due date. The user is asked for the date only after the IDs have been
    ''' collected, so an empty selection never opens the date prompt.
    ''' </summary>
    Private Sub mnuScadenzaDitta_Mod_input_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Mod_input.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)
        Dim data_inizio_Scadenza As DateTime

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                data_inizio_Scadenza = New DateTime(1900, 1, 1)
                data_inizio_Scadenza = FunzioniLoc.InputDataInizio(1)
                ' Returning the 1900 placeholder skips both the archive update and the follow-up
                ' ButtonCerca_Click.
                If data_inizio_Scadenza = New DateTime(1900, 1, 1) Then Exit Sub    'annullato
                ' "input" is the only one of the three SetDitteProxScadenza modes in this form
                ' that receives a date chosen by the user.
                FunzioniLoc.archivioDB.SetDitteProxScadenza(ListaElenco, "input", data_inizio_Scadenza)
                Me.ButtonCerca_Click(sender, e)
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub mnuScadenzaDitta_Mod_visitaPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Mod_visitaPrev.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                ' The "visitaPrevalente" mode is sent with the 1900 placeholder as its date
                ' argument, and no date is asked of the user.
                FunzioniLoc.archivioDB.SetDitteProxScadenza(ListaElenco, "visitaPrevalente", New DateTime(1900, 1, 1))
                Me.ButtonCerca_Click(sender, e)
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub mnuScadenzaDitta_Mod_visitaPrima_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuScadenzaDitta_Mod_visitaPrima.Click

        Dim ID As Integer = 0
        Dim ListaElenco As New List(Of Integer)

        Try
            If Me.DataGridElenco.SelectedRows.Count = 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            ListaElenco.Clear()

            For n As Integer = 0 To Me.DataGridElenco.Rows.Count - 1
                If Me.DataGridElenco.Rows(n).Selected = True Then
                    ID = CInt(Me.DataGridElenco.Rows(n).Cells("Codice").Value)
                    ListaElenco.Add(ID)
                End If
            Next

            If ListaElenco.Count > 0 Then
                ' Same as the previous handler, but with the "visitaPrima" mode.
                FunzioniLoc.archivioDB.SetDitteProxScadenza(ListaElenco, "visitaPrima", New DateTime(1900, 1, 1))
                Me.ButtonCerca_Click(sender, e)
            End If

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

    ' stampa dell' elenco di tutte le mansioni presenti per ogni lavoro
    Private Sub mnuStampe_ElencoMansioni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStampe_ElencoMansioni.Click

        Try
            ' Delegates entirely to the form's stampaRighe with the elencoMansioni print type;
            ' this handler reads no grid selection itself.
            Me.stampaRighe(FunzioniStampa.TipoStampa.elencoMansioni)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

End Class
