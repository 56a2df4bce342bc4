' Runs the lists of records on the worker form, where one integer index ties together a data table
' in _actElenco, a grid in _dataGridElenco, the active/removed/all radio buttons and a search box.
' CaricaGriglia filters the table's default view by the radio choice and a prefix search, binds it
' to the grid, then hides columns and sets translated headers. The radio-button and button
' handlers of each list call CaricaGriglia, NuovoElemento or ApriElemento with that list's index.
' The last two read the hidden Codice column of the selected rows and pass it to ApriScheda to
' open a record form, and in report mode ApriElemento sends records to stampaSingola. The index is
' the only link between controls, filter column, record-type name and print type, so a list added
' or renumbered needs matching cases in every Select below.
Imports Sytebex.FunzioniGen
Imports Sytebex.FunzioniStampa
Imports Sytebex.FunzioniLoc
Imports Sytebex.VersioniCustom

Partial Public Class Lavoratore
    Inherits System.Windows.Forms.Form

    ' ------------------------------------------------------------------------
    ' CARICA GRIGLIE
    ' ------------------------------------------------------------------------
    Private Sub CaricaGriglia(indice As Integer)
        ' Rebuilds one list from its already-loaded table. It sets the filter first and the column
        ' setup second, because the setup needs the bound columns, and it runs again in full on
        ' every radio change or search click.
        Dim dv As New DataView
        Dim filtro As String = ""
        Dim testo As String = ""

        Try
            ' A list whose table has not been loaded is left as it is: no filter, binding or
            ' column setup is applied.
            If _actElenco(indice) Is Nothing Then Exit Sub

            ' DefaultView is the one view owned by the table, so the filter set below stays on
            ' that table until the next call replaces it.
            dv = _actElenco(indice).DefaultView

            ' List 13 is never filtered: its radio buttons and search text are ignored, and any
            ' earlier filter is cleared by the empty string on the RowFilter assignment.
            If indice <> 13 Then
                ' Attivi keeps rows with Attivo 'S' and Rimossi keeps rows with 'N'. When neither
                ' is checked, which is the Tutti case, filtro stays empty and every row passes
                ' this part.
                If _radioButtonAttivi(indice).Checked Then
                    filtro = "Attivo = 'S'"
                Else
                    If _radioButtonRimossi(indice).Checked Then filtro = "Attivo = 'N'"
                End If

                ' Text is trimmed, so a box holding only spaces adds no search condition.
                testo = _textBoxCerca(indice).Text.Trim
                If testo <> "" Then
                    ' " AND " is added before the list's search column is known. Lists with no
                    ' search column remove it again in Case Else.
                    If filtro <> "" Then filtro = filtro & " AND "
                    ' For example, Attivi checked, list 6 and text "dia" give "Attivo = 'S' AND
                    ' Patologia LIKE 'dia*'". With Tutti checked the same input gives just
                    ' "Patologia LIKE 'dia*'".
                    Select Case indice
                        Case 0
                            ' In DataView expression syntax a trailing * makes LIKE a prefix
                            ' match. The text goes through TogliApici before it is placed between
                            ' the single quotes of the literal.
                            filtro = filtro & "Tipo LIKE '" & TogliApici(testo) & "*'"
                        Case 1
                            ' List 1 searches Descrizione. Lists 0, 7, 9, 11 and 12 search Tipo,
                            ' list 5 searches Mansione and list 6 searches Patologia.
                            filtro = filtro & "Descrizione LIKE '" & TogliApici(testo) & "*'"
                        Case 5
                            filtro = filtro & "Mansione LIKE '" & TogliApici(testo) & "*'"
                        Case 6
                            filtro = filtro & "Patologia LIKE '" & TogliApici(testo) & "*'"
                        Case 7
                            filtro = filtro & "Tipo LIKE '" & TogliApici(testo) & "*'"
                        Case 9
                            filtro = filtro & "Tipo LIKE '" & TogliApici(testo) & "*'"
                        Case 11
                            filtro = filtro & "Tipo LIKE '" & TogliApici(testo) & "*'"
                        Case 12
                            filtro = filtro & "Tipo LIKE '" & TogliApici(testo) & "*'"
                        Case Else
                            ' Lists 2, 3, 4, 8, 10 and 14 have no search column, so their text is
                            ' ignored and the 5-character " AND " is cut off. For example, Rimossi
                            ' with text "abc" on list 2 goes from "Attivo = 'N' AND " to "Attivo =
                            ' 'N'". The guard is needed because with Tutti checked nothing was
                            ' appended and nothing may be cut.
                            If filtro <> "" Then filtro = filtro.Substring(0, filtro.Length - 5)
                    End Select
                End If
            End If

            ' An empty string removes any filter, so all rows of the table show.
            dv.RowFilter = filtro

            _dataGridElenco(indice).Handle.ToString() ' under Mono a grid bound before its handle exists is bound again later, losing its column settings
            ' Every column named below must exist in the table bound here. For a missing name,
            ' Columns(name) returns Nothing, and the resulting exception ends the setup in the
            ' Catch.
            _dataGridElenco(indice).DataSource = dv
            _dataGridElenco(indice).SelectionMode = DataGridViewSelectionMode.FullRowSelect ' a click selects the row that Apri and the double-click open

            ' The loop starts at 1, so column 0 keeps its own ReadOnly and sizing settings. All
            ' later columns become read-only and are sized to their visible cells.
            For i As Integer = 1 To _dataGridElenco(indice).Columns.Count - 1
                _dataGridElenco(indice).Columns(i).ReadOnly = True
                _dataGridElenco(indice).Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Next

            ' Codice is hidden but kept, because NuovoElemento and ApriElemento read the selected
            ' record's code from Cells("Codice").
            _dataGridElenco(indice).Columns("Codice").Visible = False
            If indice = 5 Then
                _dataGridElenco(indice).Columns("Ditta").Visible = False
                _dataGridElenco(indice).Columns("Gruppo").Visible = False
                ' The group description column of list 5 shows only when CustPermesso grants
                ' "gruppiLav", yet its header is still set further down either way.
                _dataGridElenco(indice).Columns("DescrGruppo").Visible = CustPermesso("gruppiLav")
            End If
            If indice = 8 Then
                _dataGridElenco(indice).Columns("TipoRischio").Visible = False
                _dataGridElenco(indice).Columns("Mans_TipoGiudizio").Visible = False
                _dataGridElenco(indice).Columns("RI_TipoGiudizio").Visible = False
            End If
            If indice = 14 Then
                _dataGridElenco(indice).Columns("Testo").Visible = False
            End If

            ' Each header comes from systemDB.VociLingua, called with a numeric key and a default
            ' Italian label. Columns not named here keep the headers generated from the table's
            ' column names.
            Select Case indice
                Case 0
                    _dataGridElenco(indice).Columns("Scadenza").HeaderText = systemDB.VociLingua(9999, "Scadenza")
                    _dataGridElenco(indice).Columns("Tipo").HeaderText = systemDB.VociLingua(9999, "Accertamento")
                Case 1
                    _dataGridElenco(indice).Columns("Descrizione").HeaderText = systemDB.VociLingua(9999, "Descrizione")
                Case 2
                    _dataGridElenco(indice).Columns("LastMod_Data").HeaderText = systemDB.VociLingua(3057, "Data")
                Case 3
                    _dataGridElenco(indice).Columns("LastMod_Data").HeaderText = systemDB.VociLingua(3057, "Data")
                    _dataGridElenco(indice).Columns("Eredopatie").HeaderText = systemDB.VociLingua(9999, "Patologie familiari")
                Case 4
                    _dataGridElenco(indice).Columns("LastMod_Data").HeaderText = systemDB.VociLingua(3057, "Data")
                Case 5
                    _dataGridElenco(indice).Columns("Inizio").HeaderText = systemDB.VociLingua(9999, "Inizio")
                    _dataGridElenco(indice).Columns("Fine").HeaderText = systemDB.VociLingua(9999, "Fine")
                    _dataGridElenco(indice).Columns("Mansione").HeaderText = systemDB.VociLingua(3656, "Mansione")
                    _dataGridElenco(indice).Columns("DittaDescr").HeaderText = systemDB.VociLingua(9999, "Unità locale")
                    _dataGridElenco(indice).Columns("DescrGruppo").HeaderText = systemDB.VociLingua(9999, "Gruppo")
                Case 6
                    _dataGridElenco(indice).Columns("Patologia").HeaderText = systemDB.VociLingua(9999, "Patologia")
                    _dataGridElenco(indice).Columns("DataInizio").HeaderText = systemDB.VociLingua(9999, "Inizio")
                    _dataGridElenco(indice).Columns("DataDiagnosi").HeaderText = systemDB.VociLingua(9999, "Diagnosi")
                    _dataGridElenco(indice).Columns("InAtto").HeaderText = systemDB.VociLingua(9999, "In atto")
                Case 7
                    _dataGridElenco(indice).Columns("Data").HeaderText = systemDB.VociLingua(3057, "Data")
                    _dataGridElenco(indice).Columns("Tipo").HeaderText = systemDB.VociLingua(9999, "Esame")
                    _dataGridElenco(indice).Columns("NumAllegato").HeaderText = systemDB.VociLingua(9999, "Numero allegato")
                    _dataGridElenco(indice).Columns("NellaNorma").HeaderText = systemDB.VociLingua(5637, "Risultato nella norma")
                    _dataGridElenco(indice).Columns("Conclusioni1").HeaderText = systemDB.VociLingua(9999, "Sintesi")
                Case 8
                    _dataGridElenco(indice).Columns("Data").HeaderText = systemDB.VociLingua(3057, "Data")
                    _dataGridElenco(indice).Columns("Mans_Giudizio").HeaderText = systemDB.VociLingua(5639, "Idoneità alla mansione specifica")
                    _dataGridElenco(indice).Columns("RI_Giudizio").HeaderText = systemDB.VociLingua(5640, "Idoneità all'esp. alle RI")
                Case 9
                    _dataGridElenco(indice).Columns("Data").HeaderText = systemDB.VociLingua(3057, "Data")
                    _dataGridElenco(indice).Columns("Tipo").HeaderText = systemDB.VociLingua(9999, "Ambito")
                Case 10
                    _dataGridElenco(indice).Columns("LastMod_Data").HeaderText = systemDB.VociLingua(3057, "Data")
                Case 11
                    _dataGridElenco(indice).Columns("Tipo").HeaderText = systemDB.VociLingua(9999, "Vaccinazione")
                    _dataGridElenco(indice).Columns("Risposta").HeaderText = systemDB.VociLingua(9999, "Risposta")
                    _dataGridElenco(indice).Columns("Titoli").HeaderText = systemDB.VociLingua(9999, "Titolo anticorpale")
                    _dataGridElenco(indice).Columns("ProxScadenza").HeaderText = systemDB.VociLingua(9999, "Prossima scadenza")
                    _dataGridElenco(indice).Columns("Data_1").HeaderText = systemDB.VociLingua(9999, "Data dose 1")
                Case 12
                    _dataGridElenco(indice).Columns("Tipo").HeaderText = systemDB.VociLingua(9999, "Tipo")
                    _dataGridElenco(indice).Columns("Motivo").HeaderText = systemDB.VociLingua(9999, "Motivo")
                    _dataGridElenco(indice).Columns("Data").HeaderText = systemDB.VociLingua(3057, "Data")
                Case 13
                    _dataGridElenco(indice).Columns("Data").HeaderText = systemDB.VociLingua(9999, "Data stampa")
                    _dataGridElenco(indice).Columns("Descrizione").HeaderText = systemDB.VociLingua(9999, "Descrizione")
                Case 14
                    _dataGridElenco(indice).Columns("Data").HeaderText = systemDB.VociLingua(9999, "Data")
                    _dataGridElenco(indice).Columns("Autore").HeaderText = systemDB.VociLingua(9999, "Autore")
            End Select

            ' The Attivo header is set for every list except 13, which are the same lists that get
            ' the active/removed filter.
            If indice <> 13 Then
                _dataGridElenco(indice).Columns("Attivo").HeaderText = systemDB.VociLingua(3030, "Attivo")
            End If

        Catch ex As Exception
            ' Any failure is reported through ExceptionMessage, and the remaining setup steps are
            ' skipped. The grid may then stay bound with only part of its columns configured.
            ExceptionMessage(ex)
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' NUOVO ELEMENTO
    ' -----------------------------------------------------------------------------------------------
    Private Sub NuovoElemento(indice As Integer)
        ' Stays 0 when no row is selected. It is then passed to ApriScheda as 0.
        Dim cod As Integer = 0
        Try
            If _dataGridElenco(indice).SelectedRows.Count > 0 Then
                ' The first entry of SelectedRows supplies the code, and it goes to ApriScheda as
                ' the fourth argument, next to codiceLavoratore.
                cod = CInt(_dataGridElenco(indice).SelectedRows(0).Cells("Codice").Value)
            End If

            ' Each index maps to a record-type name, the same mapping ApriElemento uses. List 13
            ' and any other index have no case, so the call does nothing for them.
            Select Case indice
                Case 0
                    ' A new record is requested with 0 as the second argument. ApriElemento
                    ' instead puts the existing record's code in that position.
                    ApriScheda("L_Accertamento", 0, codiceLavoratore, cod, "")
                Case 1
                    ApriScheda("L_Allegato", 0, codiceLavoratore, cod, "")
                Case 2
                    ApriScheda("L_Anagrafica", 0, codiceLavoratore, cod, "")
                Case 3
                    ApriScheda("L_AnamFam", 0, codiceLavoratore, cod, "")
                Case 4
                    ApriScheda("L_AnamFis", 0, codiceLavoratore, cod, "")
                Case 5
                    ApriScheda("L_AnamLav", 0, codiceLavoratore, cod, "")
                Case 6
                    ApriScheda("L_AnamPatRem", 0, codiceLavoratore, cod, "")
                Case 7
                    ApriScheda("L_Esame", 0, codiceLavoratore, cod, "")
                Case 8
                    ApriScheda("L_Giudizio", 0, codiceLavoratore, cod, "")
                Case 9
                    ApriScheda("L_Infortunio", 0, codiceLavoratore, cod, "")
                Case 10
                    ApriScheda("L_Nota", 0, codiceLavoratore, cod, "")
                Case 11
                    ApriScheda("L_Vaccinazione", 0, codiceLavoratore, cod, "")
                Case 12
                    ApriScheda("L_Visita", 0, codiceLavoratore, cod, "")
                Case 14
                    ApriScheda("L_Diario", 0, codiceLavoratore, cod, "")
            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ' -----------------------------------------------------------------------------------------------
    ' APRI ELEMENTO
    ' -----------------------------------------------------------------------------------------------
    Private Sub ApriElemento(indice As Integer, Optional isReport As Boolean = False)
        ' The code that gates the whole action: one row's Codice, or the worker's code for a diary
        ' report. Nothing happens while it stays 0.
        Dim cod As Integer = 0
        Dim elenco As New List(Of Integer)
        Dim singolo As Integer = 0
        Try
            ' A diary report (list 14) covers the worker rather than a row, so it only needs the
            ' grid to hold at least one row, and the selection is ignored.
            If isReport And indice = 14 Then
                If _dataGridElenco(indice).RowCount > 0 Then
                    cod = codiceLavoratore
                End If
            Else
                If _dataGridElenco(indice).SelectedRows.Count > 0 Then
                    ' elenco receives the Codice of each selected row in grid order, top to
                    ' bottom. Only the multi-record report cases for lists 7, 11 and 12 use it.
                    elenco.Clear()
                    For i As Integer = 0 To _dataGridElenco(indice).Rows.Count - 1
                        If _dataGridElenco(indice).Rows(i).Selected Then
                            singolo = CInt(_dataGridElenco(indice).Rows(i).Cells("Codice").Value)
                            elenco.Add(singolo)
                        End If
                    Next

                    ' cod comes from the first entry of SelectedRows. Opening a record and the
                    ' single-record reports for lists 13 and 14 use only this one code, even when
                    ' several rows are selected.
                    cod = CInt(_dataGridElenco(indice).SelectedRows(0).Cells("Codice").Value)
                End If
            End If

            ' With no selection, an empty diary grid, or a first selected row whose Codice is not
            ' positive, nothing is opened or printed.
            If cod > 0 Then
                If Not isReport Then
                    ' Opening passes the existing code as the second ApriScheda argument and zeros
                    ' for the worker and source codes. It has no permission check.
                    Select Case indice
                        Case 0
                            ApriScheda("L_Accertamento", cod, 0, 0, "")
                        Case 1
                            ApriScheda("L_Allegato", cod, 0, 0, "")
                        Case 2
                            ApriScheda("L_Anagrafica", cod, 0, 0, "")
                        Case 3
                            ApriScheda("L_AnamFam", cod, 0, 0, "")
                        Case 4
                            ApriScheda("L_AnamFis", cod, 0, 0, "")
                        Case 5
                            ApriScheda("L_AnamLav", cod, 0, 0, "")
                        Case 6
                            ApriScheda("L_AnamPatRem", cod, 0, 0, "")
                        Case 7
                            ApriScheda("L_Esame", cod, 0, 0, "")
                        Case 8
                            ApriScheda("L_Giudizio", cod, 0, 0, "")
                        Case 9
                            ApriScheda("L_Infortunio", cod, 0, 0, "")
                        Case 10
                            ApriScheda("L_Nota", cod, 0, 0, "")
                        Case 11
                            ApriScheda("L_Vaccinazione", cod, 0, 0, "")
                        Case 12
                            ApriScheda("L_Visita", cod, 0, 0, "")
                        Case 14
                            ApriScheda("L_Diario", cod, 0, 0, "")
                    End Select
                Else
                    ' Printing is refused with a message when the user's Tipo is greater than
                    ' TipoUtente.Amministratore_Light. The Exit Sub leaves before any record is
                    ' printed.
                    If actUser.Tipo > TipoUtente.Amministratore_Light Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit Sub
                    End If

                    ' Lists 7, 11 and 12 print each selected record, list 13 prints only cod and
                    ' list 14 prints the worker's diary. Other indices print nothing.
                    Select Case indice
                        Case 7
                            ' For example, if rows 2 and 5 of list 7 are selected with Codice 40
                            ' and 41, stampaSingola runs for 40 and then for 41.
                            For Each singolo In elenco
                                stampaSingola(TipoStampa.lav_esame, singolo, 0, True, False)
                            Next
                        Case 11
                            For Each singolo In elenco
                                stampaSingola(TipoStampa.lav_vaccinazione, singolo, 0, True, False)
                            Next
                        Case 12
                            For Each singolo In elenco
                                stampaSingola(TipoStampa.lav_visita, singolo, 0, True, False)
                            Next
                        Case 13
                            stampaSingola(TipoStampa.stampaArchiviata, cod, 0, True, False)
                        Case 14
                            stampaSingola(TipoStampa.lav_diario, cod, 0, True, False)
                    End Select
                End If
            End If
        Catch ex As Exception
            ' An error stops the loop, so records that come after the failing one are not printed.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switching between radio buttons raises CheckedChanged on both the one being cleared and the
    ''' one being set. The Checked test lets only the newly checked button reload, so the list is
    ''' rebuilt once per switch.
    ''' </summary>
    Private Sub RadioButtonAttivi_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_0.CheckedChanged
        If RadioButtonAttivi_0.Checked Then CaricaGriglia(0)
    End Sub

    Private Sub RadioButtonRimossi_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_0.CheckedChanged
        If RadioButtonRimossi_0.Checked Then CaricaGriglia(0)
    End Sub

    ''' <summary>
    ''' Tutti leaves out the Attivo condition, so with an empty search box the list shows every row
    ''' of its table.
    ''' </summary>
    Private Sub RadioButtonTutti_0_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_0.CheckedChanged
        If RadioButtonTutti_0.Checked Then CaricaGriglia(0)
    End Sub

    ''' <summary>
    ''' Adds a record to list 0. The code of the selected row, or 0 when none is selected, is passed
    ''' along to the new record's form.
    ''' </summary>
    Private Sub ButtonAdd_0_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_0.Click
        NuovoElemento(0)
    End Sub

    ''' <summary>
    ''' Opens the first selected row, because isReport is False.
    ''' </summary>
    Private Sub ButtonApri_0_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_0.Click
        ApriElemento(0, False)
    End Sub

    ''' <summary>
    ''' The search text is read only when CaricaGriglia runs, and this click runs it again with the
    ''' current radio choice.
    ''' </summary>
    Private Sub ButtonCerca_0_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_0.Click
        CaricaGriglia(0)
    End Sub

    Private Sub RadioButtonAttivi_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_1.CheckedChanged
        If RadioButtonAttivi_1.Checked Then CaricaGriglia(1)
    End Sub

    Private Sub RadioButtonRimossi_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_1.CheckedChanged
        If RadioButtonRimossi_1.Checked Then CaricaGriglia(1)
    End Sub

    Private Sub RadioButtonTutti_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_1.CheckedChanged
        If RadioButtonTutti_1.Checked Then CaricaGriglia(1)
    End Sub

    Private Sub ButtonAdd_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_1.Click
        NuovoElemento(1)
    End Sub

    Private Sub ButtonApri_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_1.Click
        ApriElemento(1, False)
    End Sub

    ''' <summary>
    ''' List 1 matches the search text as a prefix of Descrizione.
    ''' </summary>
    Private Sub ButtonCerca_1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_1.Click
        CaricaGriglia(1)
    End Sub

    Private Sub RadioButtonAttivi_2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_2.CheckedChanged
        If RadioButtonAttivi_2.Checked Then CaricaGriglia(2)
    End Sub

    Private Sub RadioButtonRimossi_2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_2.CheckedChanged
        If RadioButtonRimossi_2.Checked Then CaricaGriglia(2)
    End Sub

    Private Sub RadioButtonTutti_2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_2.CheckedChanged
        If RadioButtonTutti_2.Checked Then CaricaGriglia(2)
    End Sub

    Private Sub ButtonAdd_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_2.Click
        NuovoElemento(2)
    End Sub

    Private Sub ButtonApri_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_2.Click
        ApriElemento(2, False)
    End Sub

    ''' <summary>
    ''' List 2 has no search column, so this click reloads with only the radio filter and ignores
    ''' the typed text.
    ''' </summary>
    Private Sub ButtonCerca_2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_2.Click
        CaricaGriglia(2)
    End Sub

    Private Sub RadioButtonAttivi_3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_3.CheckedChanged
        If RadioButtonAttivi_3.Checked Then CaricaGriglia(3)
    End Sub

    Private Sub RadioButtonRimossi_3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_3.CheckedChanged
        If RadioButtonRimossi_3.Checked Then CaricaGriglia(3)
    End Sub

    Private Sub RadioButtonTutti_3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_3.CheckedChanged
        If RadioButtonTutti_3.Checked Then CaricaGriglia(3)
    End Sub

    Private Sub ButtonAdd_3_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_3.Click
        NuovoElemento(3)
    End Sub

    Private Sub ButtonApri_3_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_3.Click
        ApriElemento(3, False)
    End Sub

    Private Sub ButtonCerca_3_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_3.Click
        CaricaGriglia(3)
    End Sub

    Private Sub RadioButtonAttivi_4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_4.CheckedChanged
        If RadioButtonAttivi_4.Checked Then CaricaGriglia(4)
    End Sub

    Private Sub RadioButtonRimossi_4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_4.CheckedChanged
        If RadioButtonRimossi_4.Checked Then CaricaGriglia(4)
    End Sub

    Private Sub RadioButtonTutti_4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_4.CheckedChanged
        If RadioButtonTutti_4.Checked Then CaricaGriglia(4)
    End Sub

    Private Sub ButtonAdd_4_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_4.Click
        NuovoElemento(4)
    End Sub

    Private Sub ButtonApri_4_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_4.Click
        ApriElemento(4, False)
    End Sub

    Private Sub ButtonCerca_4_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_4.Click
        CaricaGriglia(4)
    End Sub

    Private Sub RadioButtonAttivi_5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_5.CheckedChanged
        If RadioButtonAttivi_5.Checked Then CaricaGriglia(5)
    End Sub

    Private Sub RadioButtonRimossi_5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_5.CheckedChanged
        If RadioButtonRimossi_5.Checked Then CaricaGriglia(5)
    End Sub

    Private Sub RadioButtonTutti_5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_5.CheckedChanged
        If RadioButtonTutti_5.Checked Then CaricaGriglia(5)
    End Sub

    Private Sub ButtonAdd_5_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_5.Click
        NuovoElemento(5)
    End Sub

    Private Sub ButtonApri_5_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_5.Click
        ApriElemento(5, False)
    End Sub

    ''' <summary>
    ''' List 5 matches the search text as a prefix of Mansione. Reloading also rechecks the
    ''' gruppiLav permission for the group column.
    ''' </summary>
    Private Sub ButtonCerca_5_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_5.Click
        CaricaGriglia(5)
    End Sub

    Private Sub RadioButtonAttivi_6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_6.CheckedChanged
        If RadioButtonAttivi_6.Checked Then CaricaGriglia(6)
    End Sub

    Private Sub RadioButtonRimossi_6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_6.CheckedChanged
        If RadioButtonRimossi_6.Checked Then CaricaGriglia(6)
    End Sub

    Private Sub RadioButtonTutti_6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_6.CheckedChanged
        If RadioButtonTutti_6.Checked Then CaricaGriglia(6)
    End Sub

    Private Sub ButtonAdd_6_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_6.Click
        NuovoElemento(6)
    End Sub

    Private Sub ButtonApri_6_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_6.Click
        ApriElemento(6, False)
    End Sub

    ''' <summary>
    ''' List 6 matches the search text as a prefix of Patologia.
    ''' </summary>
    Private Sub ButtonCerca_6_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_6.Click
        CaricaGriglia(6)
    End Sub

    Private Sub RadioButtonAttivi_7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_7.CheckedChanged
        If RadioButtonAttivi_7.Checked Then CaricaGriglia(7)
    End Sub

    Private Sub RadioButtonRimossi_7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_7.CheckedChanged
        If RadioButtonRimossi_7.Checked Then CaricaGriglia(7)
    End Sub

    Private Sub RadioButtonTutti_7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_7.CheckedChanged
        If RadioButtonTutti_7.Checked Then CaricaGriglia(7)
    End Sub

    Private Sub ButtonAdd_7_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_7.Click
        NuovoElemento(7)
    End Sub

    Private Sub ButtonApri_7_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_7.Click
        ApriElemento(7, False)
    End Sub

    Private Sub ButtonCerca_7_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_7.Click
        CaricaGriglia(7)
    End Sub

    Private Sub RadioButtonAttivi_8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_8.CheckedChanged
        If RadioButtonAttivi_8.Checked Then CaricaGriglia(8)
    End Sub

    Private Sub RadioButtonRimossi_8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_8.CheckedChanged
        If RadioButtonRimossi_8.Checked Then CaricaGriglia(8)
    End Sub

    Private Sub RadioButtonTutti_8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_8.CheckedChanged
        If RadioButtonTutti_8.Checked Then CaricaGriglia(8)
    End Sub

    Private Sub ButtonAdd_8_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_8.Click
        NuovoElemento(8)
    End Sub

    Private Sub ButtonApri_8_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_8.Click
        ApriElemento(8, False)
    End Sub

    ''' <summary>
    ''' List 8 has no search column, so this click applies only the radio filter.
    ''' </summary>
    Private Sub ButtonCerca_8_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_8.Click
        CaricaGriglia(8)
    End Sub

    Private Sub RadioButtonAttivi_9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_9.CheckedChanged
        If RadioButtonAttivi_9.Checked Then CaricaGriglia(9)
    End Sub

    Private Sub RadioButtonRimossi_9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_9.CheckedChanged
        If RadioButtonRimossi_9.Checked Then CaricaGriglia(9)
    End Sub

    Private Sub RadioButtonTutti_9_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_9.CheckedChanged
        If RadioButtonTutti_9.Checked Then CaricaGriglia(9)
    End Sub

    Private Sub ButtonAdd_9_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_9.Click
        NuovoElemento(9)
    End Sub

    Private Sub ButtonApri_9_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_9.Click
        ApriElemento(9, False)
    End Sub

    Private Sub ButtonCerca_9_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_9.Click
        CaricaGriglia(9)
    End Sub

    Private Sub RadioButtonAttivi_10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_10.CheckedChanged
        If RadioButtonAttivi_10.Checked Then CaricaGriglia(10)
    End Sub

    Private Sub RadioButtonRimossi_10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_10.CheckedChanged
        If RadioButtonRimossi_10.Checked Then CaricaGriglia(10)
    End Sub

    Private Sub RadioButtonTutti_10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_10.CheckedChanged
        If RadioButtonTutti_10.Checked Then CaricaGriglia(10)
    End Sub

    Private Sub ButtonAdd_10_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_10.Click
        NuovoElemento(10)
    End Sub

    Private Sub ButtonApri_10_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_10.Click
        ApriElemento(10, False)
    End Sub

    Private Sub ButtonCerca_10_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_10.Click
        CaricaGriglia(10)
    End Sub

    Private Sub RadioButtonAttivi_11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_11.CheckedChanged
        If RadioButtonAttivi_11.Checked Then CaricaGriglia(11)
    End Sub

    Private Sub RadioButtonRimossi_11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_11.CheckedChanged
        If RadioButtonRimossi_11.Checked Then CaricaGriglia(11)
    End Sub

    Private Sub RadioButtonTutti_11_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_11.CheckedChanged
        If RadioButtonTutti_11.Checked Then CaricaGriglia(11)
    End Sub

    Private Sub ButtonAdd_11_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_11.Click
        NuovoElemento(11)
    End Sub

    Private Sub ButtonApri_11_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_11.Click
        ApriElemento(11, False)
    End Sub

    Private Sub ButtonCerca_11_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_11.Click
        CaricaGriglia(11)
    End Sub

    Private Sub RadioButtonAttivi_12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_12.CheckedChanged
        If RadioButtonAttivi_12.Checked Then CaricaGriglia(12)
    End Sub

    Private Sub RadioButtonRimossi_12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_12.CheckedChanged
        If RadioButtonRimossi_12.Checked Then CaricaGriglia(12)
    End Sub

    Private Sub RadioButtonTutti_12_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_12.CheckedChanged
        If RadioButtonTutti_12.Checked Then CaricaGriglia(12)
    End Sub

    Private Sub ButtonAdd_12_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_12.Click
        NuovoElemento(12)
    End Sub

    Private Sub ButtonApri_12_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_12.Click
        ApriElemento(12, False)
    End Sub

    ''' <summary>
    ''' List 12 matches the search text as a prefix of Tipo.
    ''' </summary>
    Private Sub ButtonCerca_12_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCerca_12.Click
        CaricaGriglia(12)
    End Sub

    ''' <summary>
    ''' List 14 follows the same reload pattern as the other lists, but its search text is always
    ''' ignored because CaricaGriglia has no search column for it.
    ''' </summary>
    Private Sub RadioButtonAttivi_14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonAttivi_14.CheckedChanged
        If RadioButtonAttivi_14.Checked Then CaricaGriglia(14)
    End Sub

    Private Sub RadioButtonRimossi_14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonRimossi_14.CheckedChanged
        If RadioButtonRimossi_14.Checked Then CaricaGriglia(14)
    End Sub

    Private Sub RadioButtonTutti_14_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButtonTutti_14.CheckedChanged
        If RadioButtonTutti_14.Checked Then CaricaGriglia(14)
    End Sub

    ''' <summary>
    ''' Adds a diary entry with the L_Diario record type, passing the selected row's code or 0.
    ''' </summary>
    Private Sub ButtonAdd_14_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd_14.Click
        NuovoElemento(14)
    End Sub

    ''' <summary>
    ''' Opens the selected diary entry as a form. Printing the worker's whole diary takes the report
    ''' path of ApriElemento instead.
    ''' </summary>
    Private Sub ButtonApri_14_Click(sender As System.Object, e As System.EventArgs) Handles ButtonApri_14.Click
        ApriElemento(14, False)
    End Sub

    ''' <summary>
    ''' A double-click anywhere on the grid reuses the Apri handler, so it opens whichever row is
    ''' selected at that moment. With FullRowSelect, that is the row just clicked.
    ''' </summary>
    Private Sub DataGridElenco_0_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridElenco_0.DoubleClick
        ButtonApri_0_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridElenco_1.DoubleClick
        ButtonApri_1_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_2_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridElenco_2.DoubleClick
        ButtonApri_2_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_3_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridElenco_3.DoubleClick
        ButtonApri_3_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_4_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridElenco_4.DoubleClick
        ButtonApri_4_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_5_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridElenco_5.DoubleClick
        ButtonApri_5_Click(sender, e)
    End Sub

    ''' <summary>
    ''' List 6 opens its selected row the same way as the Apri button.
    ''' </summary>
    Private Sub DataGridElenco_6_DoubleClick(sender As System.Object, e As System.EventArgs) Handles DataGridElenco_6.DoubleClick
        ButtonApri_6_Click(sender, e)
    End Sub

End Class
