' Handles the menu commands and the tabbed list grids of the company form, always acting on the
' company whose code is held in codiceDitta. Menu handlers wrap codiceDitta in a one-item list and
' pass it, usually with the scope letter "D", to the FunzioniStampa print routines or the
' FunzioniLoc windows. A codiceDitta of 0 makes them do nothing, and four print commands first
' refuse users whose Tipo is above Amministratore_Light. The grids share one index across the
' parallel arrays _actElenco, _dataGridElenco, _radioButtonAttivi, _radioButtonRimossi and
' _textBoxCerca, so the same number picks the same tab in each. CaricaGriglia filters and formats
' a grid from its table, while NuovoElemento and ApriElemento open a detail form for the selected
' row's Codice.
Partial Public Class Ditta
    Inherits System.Windows.Forms.Form

#Region " Variabili e Oggetti"

#End Region

#Region " Gestione Menu"

    ''' <summary>
    ''' Prints the company report for the current company by passing codiceDitta straight to
    ''' StampaSingola, which takes one code rather than a list.
    ''' </summary>
    Private Sub mnuStampe_Relazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_Relazione.Click
        Try
            ' With codiceDitta at 0 the command does nothing and shows no message. Every menu
            ' handler in this region repeats this guard except mnuControllo.
            If codiceDitta <> 0 Then
                FunzioniStampa.StampaSingola(FunzioniStampa.TipoStampa.ditta_relazione, codiceDitta, 0, True, True)
            End If
        Catch ex As Exception
            ' A failure anywhere in the print call is reported through ExceptionMessage, so the
            ' exception does not escape the click handler.
            ExceptionMessage(ex)
        End Try
    End Sub

    '-------------------------------------------------------------------------------
    Private Sub mnuStampe_RegEsposti_StampaElenco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_RegEsposti_StampaElenco.Click
        ' StampaMultipla works on a list of codes, so the single company code is wrapped in a
        ' one-item list. It is passed with the scope letter "D", as every list-based call in this
        ' form does except Allegato3B.
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                ' Prints the list view of the register for the one company in the list.
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.ditta_registroEsposti_Elenco, "D", listCodiciCond, True, True)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the list print above; only the TipoStampa value,
    ''' ditta_registroEsposti_Registro, differs.
    ''' </summary>
    Private Sub mnuStampe_RegEsposti_StampaRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_RegEsposti_StampaRegistro.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.ditta_registroEsposti_Registro, "D", listCodiciCond, True, True)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps again, with ditta_registroEsposti_Annotazioni as the print type.
    ''' </summary>
    Private Sub mnuStampe_RegEsposti_StampaRichiestaAnnotazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_RegEsposti_StampaRichiestaAnnotazioni.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.ditta_registroEsposti_Annotazioni, "D", listCodiciCond, True, True)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Uses a lav_ print type but still sends the company code with scope "D", so the print routine
    ''' receives a company rather than a single worker.
    ''' </summary>
    Private Sub mnuStampe_Certificato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_Certificato.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.lav_certificato, "D", listCodiciCond, True, True)

            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' One of four print commands restricted by user type. The other three are UltimaVisita,
    ''' CartellaNew and CartellaOld.
    ''' </summary>
    Private Sub mnuStampe_DOSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_DOSP.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            ' The access check runs before the codiceDitta test, so a refused user gets the
            ' message even when codiceDitta is 0. Every TipoUtente value numerically greater than
            ' Amministratore_Light is refused.
            If FunzioniLoc.actUser.Tipo > FunzioniGen.TipoUtente.Amministratore_Light Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                ' Leaving here skips the print entirely; the list built above stays empty and
                ' unused.
                Exit Sub
            End If

            ' Runs only after the user passed the type check above.
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.lav_DOSP, "D", listCodiciCond, True, True)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same type check and company guard as the DOSP print, with lav_visita as the print type.
    ''' </summary>
    Private Sub mnuStampe_UltimaVisita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_UltimaVisita.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If FunzioniLoc.actUser.Tipo > FunzioniGen.TipoUtente.Amministratore_Light Then
                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.lav_visita, "D", listCodiciCond, True, True)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the DOSP handler; it differs from mnuStampe_CartellaOld only in the print
    ''' type, lav_cartellaSanitariaNew.
    ''' </summary>
    Private Sub mnuStampe_CartellaNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_CartellaNew.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If FunzioniLoc.actUser.Tipo > FunzioniGen.TipoUtente.Amministratore_Light Then
                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.lav_cartellaSanitariaNew, "D", listCodiciCond, True, True)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Twin of mnuStampe_CartellaNew_Click that uses lav_cartellaSanitariaOld.
    ''' </summary>
    Private Sub mnuStampe_CartellaOld_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_CartellaOld.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If FunzioniLoc.actUser.Tipo > FunzioniGen.TipoUtente.Amministratore_Light Then
                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniStampa.StampaMultipla(FunzioniStampa.TipoStampa.lav_cartellaSanitariaOld, "D", listCodiciCond, True, True)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like the company report, this calls StampaSingola with the bare code, but it passes False as
    ''' the last argument where the report passes True.
    ''' </summary>
    Private Sub mnuStampe_ElencoGiudizi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStampe_ElencoGiudizi.Click
        Try
            If codiceDitta <> 0 Then
                FunzioniStampa.StampaSingola(FunzioniStampa.TipoStampa.elencoGiudizi, codiceDitta, 0, True, False)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the scheduling window for the list holding only this company, with scope "D".
    ''' </summary>
    Private Sub mnuUtil_Progr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Progr.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                'Apri scheda scelta
                FunzioniLoc.ApriProgrammazione("D", listCodiciCond)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This and the next eight handlers differ only in the first argument to
    ''' ApriPrestazioniEffettuate: "G", "VI", "E", "VA", "S", "T", "AL", "I" and "AR". The company
    ''' list and the trailing "D" are the same in each.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Giudizi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Prestazioni_Giudizi.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                ' Passes "G" as the kind of list to open.
                FunzioniLoc.ApriPrestazioniEffettuate("G", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "VI" as the kind of list to open.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Visite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Prestazioni_Visite.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("VI", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "E" as the kind of list to open.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Esami_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Prestazioni_Esami.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("E", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "VA" as the kind of list to open.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Vaccinazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Prestazioni_Vaccinazioni.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("VA", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "S" as the kind of list to open.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Sopralluoghi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Prestazioni_Sopralluoghi.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("S", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "T" as the kind of list to open.
    ''' </summary>
    Private Sub mnuUtil_Prestazioni_Fatturabili_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Prestazioni_Fatturabili.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("T", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "AL" to the same window used by the service lists above.
    ''' </summary>
    Private Sub mnuUtil_Elenchi_AnamLav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Elenchi_AnamLav.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("AL", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "I" to the same window.
    ''' </summary>
    Private Sub mnuUtil_Elenchi_Infortuni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Elenchi_Infortuni.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("I", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes "AR" to the same window.
    ''' </summary>
    Private Sub mnuUtil_Elenchi_AccertRichiesti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Elenchi_AccertRichiesti.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriPrestazioniEffettuate("AR", listCodiciCond, "D")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens attachment management for this company, with "D" as the first argument instead of the
    ''' last.
    ''' </summary>
    Private Sub mnuUtil_Allegati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Allegati.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.ApriGestioneAllegati("D", listCodiciCond)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Allegato3B receives only the code list; no scope letter is passed.
    ''' </summary>
    Private Sub mnuUtil_Allegato_3b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtil_Allegato_3b.Click
        Dim listCodiciCond As New List(Of Integer)

        Try
            If codiceDitta <> 0 Then
                listCodiciCond.Clear()
                listCodiciCond.Add(codiceDitta)
                FunzioniLoc.Allegato3B(listCodiciCond)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs with no codiceDitta guard and no Try block. It passes the table name "Ditta" and the
    ''' current code exactly as they are.
    ''' </summary>
    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        archivioDB.ShowControlloInfo("Ditta", codiceDitta)
    End Sub

#End Region

#Region " Gestione griglie"

    ''' <summary>
    ''' Rebinds grid number indice to the DefaultView of its table, applies the Attivo filter and
    ''' the search filter, then sets column access, visibility and header texts. A missing table
    ''' makes it return without touching the grid.
    ''' </summary>
    Private Sub CaricaGriglia(ByVal indice As Integer)
        Dim dataView As New DataView()
        Dim Filtro As String = ""
        Dim strCerca As String = ""

        Try
            ' A table that is not loaded yet leaves the grid as it is, so the radio and search
            ' handlers may call this at any time without a check.
            If _actElenco(indice) Is Nothing Then
                Exit Sub
            End If
            ' DefaultView is the single view owned by the table, so the RowFilter set below stays
            ' on that view and applies wherever else it is used.
            dataView = _actElenco(indice).DefaultView

            ' Only indices 0 to 5 have the Attivo radio buttons and search box. For index 6 the
            ' filter stays empty and every row is shown.
            If indice < 6 Then
                ' When the Tutti button is checked, neither branch matches and Filtro stays "", so
                ' active and removed rows both appear.
                If _radioButtonAttivi(indice).Checked Then
                    Filtro = "Attivo = 'S'"
                ElseIf _radioButtonRimossi(indice).Checked Then
                    Filtro = "Attivo = 'N'"
                End If
                ' Trimmed search text; a blank box adds no condition.
                strCerca = _textBoxCerca(indice).Text.Trim
                If strCerca <> "" Then
                    If Filtro <> "" Then Filtro += " AND "
                    ' Each case searches one column of its tab. The trailing * makes LIKE a prefix
                    ' match in DataView syntax, and TogliApici is applied to the typed text before
                    ' it goes inside the quotes. For example, index 5 with Attivi checked gives
                    ' "Attivo = 'S' AND Gruppo LIKE '" plus the processed text plus "*'".
                    Select Case indice
                        Case 0 '_actElenco(0) = Allegati
                            Filtro += "Descrizione LIKE '" & TogliApici(strCerca) & "*'"
                        Case 1 '_actElenco(1) = Lavoratore
                            Filtro += "Nome LIKE '" & TogliApici(strCerca) & "*'"
                        Case 2 '_actElenco(2) = Mansioni
                            Filtro += "Mansione LIKE '" & TogliApici(strCerca) & "*'"
                        Case 5 '_actElenco(5) = Gruppi
                            Filtro += "Gruppo LIKE '" & TogliApici(strCerca) & "*'"
                    End Select
                End If
            End If

            ' An empty string clears any earlier filter on the view.
            dataView.RowFilter = Filtro
            ' Binding comes first because the column settings below look up columns by name in the
            ' bound grid.
            _dataGridElenco(indice).DataSource = dataView

            ' colonne in sola lettura e dimensionate sul contenuto
            For i As Integer = 1 To _dataGridElenco(indice).Columns.Count - 1
                ' The loop starts at 1, so the first column keeps whatever ReadOnly and
                ' AutoSizeMode it already had.
                _dataGridElenco(indice).Columns(i).ReadOnly = True
                _dataGridElenco(indice).Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            Next

            ' nasconde le colonne che non devono essere visibili
            _dataGridElenco(indice).Columns("Codice").Visible = False
            ' On the workers tab, the Gruppo column is visible only when CustPermesso("gruppiLav")
            ' returns true.
            If indice = 1 Then _dataGridElenco(indice).Columns("Gruppo").Visible = CustPermesso("gruppiLav")

            ' Imposta gli headertext
            Select Case indice
                ' Header texts come from systemDB.VociLingua by entry number, with the Italian
                ' default given as the second argument.
                Case 0
                    _dataGridElenco(indice).Columns("Descrizione").HeaderText = systemDB.VociLingua(3604, "Descrizione")
                Case 1
                    _dataGridElenco(indice).Columns("Nome").HeaderText = systemDB.VociLingua(3049, "Nome")
                    _dataGridElenco(indice).Columns("Mansione").HeaderText = systemDB.VociLingua(3656, "Mansione")
                    _dataGridElenco(indice).Columns("Gruppo").HeaderText = systemDB.VociLingua(9999, "Gruppo")
                    _dataGridElenco(indice).Columns("Sesso").HeaderText = systemDB.VociLingua(3104, "Sesso")
                    _dataGridElenco(indice).Columns("Nato_Data").HeaderText = systemDB.VociLingua(4537, "Data nasc.")
                Case 2
                    _dataGridElenco(indice).Columns("Mansione").HeaderText = systemDB.VociLingua(3656, "Mansione")
                Case 3
                    _dataGridElenco(indice).Columns("LastMod_Data").HeaderText = systemDB.VociLingua(3057, "Data")
                Case 4
                    _dataGridElenco(indice).Columns("DataVisita").HeaderText = systemDB.VociLingua(3057, "Data")
                Case 5
                    _dataGridElenco(indice).Columns("Gruppo").HeaderText = systemDB.VociLingua(3600, "Gruppo")
                ' Index 6 has its own columns, Data and Descrizione, instead of the columns used
                ' on the other tabs.
                Case 6
                    _dataGridElenco(indice).Columns("Data").HeaderText = systemDB.VociLingua(9999, "Data stampa")
                    _dataGridElenco(indice).Columns("Descrizione").HeaderText = systemDB.VociLingua(9999, "Descrizione")

            End Select

            ' The Attivo header is set only for the same indices 0 to 5 that have the Attivo
            ' filter.
            If indice < 6 AndAlso _dataGridElenco(indice) IsNot Nothing Then _dataGridElenco(indice).Columns("Attivo").HeaderText = systemDB.VociLingua(3030, "Attivo")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens an empty detail form for tab indice. The selected row's Codice, or 0 when nothing is
    ''' selected, is passed together with codiceDitta. Index 6 has no case, so it does nothing.
    ''' </summary>
    Private Sub NuovoElemento(ByVal indice As Integer)
        Dim Codice As Integer = 0

        Try
            ' The cell value is assigned straight to an Integer.
            If _dataGridElenco(indice).SelectedRows.Count > 0 Then Codice = _dataGridElenco(indice).SelectedRows(0).Cells("Codice").Value

            'Apri scheda vuota
            Select Case indice
                Case 0 '_actElenco(0) = Allegati
                    FunzioniLoc.ApriScheda("D_Allegato", 0, codiceDitta, Codice, "")
                Case 1 '_actElenco(1) = Lavoratore
                    ' The worker form opens with every code at 0, so it is tied neither to this
                    ' company nor to the selected row.
                    FunzioniLoc.ApriScheda("Lavoratore", 0, 0, 0, "")
                Case 2 '_actElenco(2) = Mansioni
                    FunzioniLoc.ApriScheda("D_Mansione", 0, codiceDitta, Codice, "")
                Case 3 '_actElenco(3) = Note
                    FunzioniLoc.ApriScheda("D_Nota", 0, codiceDitta, Codice, "")
                Case 4 '_actElenco(4) = Sopralluoghi
                    FunzioniLoc.ApriScheda("D_Sopralluogo", 0, codiceDitta, Codice, "")
                Case 5 '_actElenco(5) = Gruppi
                    FunzioniLoc.ApriScheda("D_Gruppo", 0, codiceDitta, Codice, "")
            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the detail form, or with isReport the print, for the selected row of tab indice. The
    ''' row's Codice is the only code passed; the other numeric arguments are 0.
    ''' </summary>
    Private Sub ApriElemento(ByVal indice As Integer, Optional ByVal isReport As Boolean = False)
        Dim Codice As Integer = 0

        Try
            If _dataGridElenco(indice).SelectedRows.Count > 0 Then Codice = _dataGridElenco(indice).SelectedRows(0).Cells("Codice").Value
            ' With no selection, or with a Codice of 0 or below, the method does nothing.
            If Codice > 0 Then
                ' Apri scheda scelta
                If Not isReport Then
                    Select Case indice
                        Case 0 '_actElenco(0) = Allegati
                            FunzioniLoc.ApriScheda("D_Allegato", Codice, 0, 0, "")
                        Case 1 '_actElenco(1) = Lavoratore
                            FunzioniLoc.ApriScheda("Lavoratore", Codice, 0, 0, "")
                        Case 2 '_actElenco(2) = Mansioni
                            FunzioniLoc.ApriScheda("D_Mansione", Codice, 0, 0, "")
                        Case 3 '_actElenco(3) = Note
                            FunzioniLoc.ApriScheda("D_Nota", Codice, 0, 0, "")
                        Case 4 '_actElenco(4) = Sopralluoghi
                            FunzioniLoc.ApriScheda("D_Sopralluogo", Codice, 0, 0, "")
                        Case 5 '_actElenco(5) = Gruppi
                            FunzioniLoc.ApriScheda("D_Gruppo", Codice, 0, 0, "")
                    End Select
                Else
                    ' Report dei sopralluoghi
                    Select Case indice
                        ' 4 + 0 is 4, the inspections tab; ButtonPrint_4 arrives here with
                        ' isReport set and prints the selected inspection.
                        Case 4 + 0
                            FunzioniStampa.StampaSingola(FunzioniStampa.TipoStampa.ditta_sopralluogo, Codice, 0, True, False)
                        ' 4 + 2 evaluates to 6, the grid that CaricaGriglia fills with the Data
                        ' and Descrizione print columns.
                        Case 4 + 2 '_archiviazioniSottoriportoDataGridView
                            FunzioniStampa.StampaSingola(FunzioniStampa.TipoStampa.stampaArchiviata, Codice, 0, True, False)
                    End Select
                End If

            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ' ------------------------------------------------------------------------------
#Region " Eventi grid table"

    ''' <summary>
    ''' CheckedChanged fires both on the button losing the check and on the one gaining it. The
    ''' Checked test makes each switch reload the grid once.
    ''' </summary>
    Private Sub RadioButtonAttivi_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi_0.CheckedChanged
        If RadioButtonAttivi_0.Checked Then CaricaGriglia(0)
    End Sub
    Private Sub RadioButtonRimossi_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRimossi_0.CheckedChanged
        If RadioButtonRimossi_0.Checked Then CaricaGriglia(0)
    End Sub
    ''' <summary>
    ''' Selecting Tutti reloads the grid with no Attivo condition.
    ''' </summary>
    Private Sub RadioButtonTutti_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTutti_0.CheckedChanged
        If RadioButtonTutti_0.Checked Then CaricaGriglia(0)
    End Sub
    ''' <summary>
    ''' Opens a new attachment form linked to this company and to the selected row's code.
    ''' </summary>
    Private Sub ButtonAdd_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_0.Click
        NuovoElemento(0)
    End Sub
    ''' <summary>
    ''' Opens the selected attachment; it does nothing without a valid selection.
    ''' </summary>
    Private Sub ButtonApri_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri_0.Click
        ApriElemento(0)
    End Sub
    ''' <summary>
    ''' Reloads the grid so the current text in the search box for tab 0 is applied.
    ''' </summary>
    Private Sub ButtonCerca_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerca_0.Click
        CaricaGriglia(0)
    End Sub

    ''' <summary>
    ''' Tab 1 holds the workers; its search filters on Nome.
    ''' </summary>
    Private Sub RadioButtonAttivi_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi_1.CheckedChanged
        If RadioButtonAttivi_1.Checked Then CaricaGriglia(1)
    End Sub
    Private Sub RadioButtonRimossi_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRimossi_1.CheckedChanged
        If RadioButtonRimossi_1.Checked Then CaricaGriglia(1)
    End Sub
    Private Sub RadioButtonTutti_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTutti_1.CheckedChanged
        If RadioButtonTutti_1.Checked Then CaricaGriglia(1)
    End Sub
    ''' <summary>
    ''' The add button on this tab opens an empty worker form, with no link to this company.
    ''' </summary>
    Private Sub ButtonAdd_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_1.Click
        NuovoElemento(1)
    End Sub
    Private Sub ButtonApri_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri_1.Click
        ApriElemento(1)
    End Sub
    Private Sub ButtonCerca_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerca_1.Click
        CaricaGriglia(1)
    End Sub

    ''' <summary>
    ''' Tab 2 holds the duties; its search filters on Mansione.
    ''' </summary>
    Private Sub RadioButtonAttivi_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi_2.CheckedChanged
        If RadioButtonAttivi_2.Checked Then CaricaGriglia(2)
    End Sub
    Private Sub RadioButtonRimossi_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRimossi_2.CheckedChanged
        If RadioButtonRimossi_2.Checked Then CaricaGriglia(2)
    End Sub
    Private Sub RadioButtonTutti_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTutti_2.CheckedChanged
        If RadioButtonTutti_2.Checked Then CaricaGriglia(2)
    End Sub
    Private Sub ButtonAdd_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_2.Click
        NuovoElemento(2)
    End Sub
    Private Sub ButtonApri_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri_2.Click
        ApriElemento(2)
    End Sub
    Private Sub ButtonCerca_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerca_2.Click
        CaricaGriglia(2)
    End Sub

    ''' <summary>
    ''' Tab 3 holds the notes; CaricaGriglia gives it only the date header.
    ''' </summary>
    Private Sub RadioButtonAttivi_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi_3.CheckedChanged
        If RadioButtonAttivi_3.Checked Then CaricaGriglia(3)
    End Sub
    Private Sub RadioButtonRimossi_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRimossi_3.CheckedChanged
        If RadioButtonRimossi_3.Checked Then CaricaGriglia(3)
    End Sub
    Private Sub RadioButtonTutti_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTutti_3.CheckedChanged
        If RadioButtonTutti_3.Checked Then CaricaGriglia(3)
    End Sub
    Private Sub ButtonAdd_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_3.Click
        NuovoElemento(3)
    End Sub
    Private Sub ButtonApri_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri_3.Click
        ApriElemento(3)
    End Sub
    Private Sub ButtonCerca_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerca_3.Click
        CaricaGriglia(3)
    End Sub

    ''' <summary>
    ''' Tab 4 holds the inspections; besides add and open, it has the print button further down.
    ''' </summary>
    Private Sub RadioButtonAttivi_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi_4.CheckedChanged
        If RadioButtonAttivi_4.Checked Then CaricaGriglia(4)
    End Sub
    Private Sub RadioButtonRimossi_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRimossi_4.CheckedChanged
        If RadioButtonRimossi_4.Checked Then CaricaGriglia(4)
    End Sub
    Private Sub RadioButtonTutti_4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTutti_4.CheckedChanged
        If RadioButtonTutti_4.Checked Then CaricaGriglia(4)
    End Sub
    Private Sub ButtonAdd_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_4.Click
        NuovoElemento(4)
    End Sub
    Private Sub ButtonApri_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri_4.Click
        ApriElemento(4)
    End Sub
    Private Sub ButtonCerca_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerca_4.Click
        CaricaGriglia(4)
    End Sub
    ''' <summary>
    ''' Passing True sends ApriElemento to its report branch, which prints the selected inspection.
    ''' </summary>
    Private Sub ButtonPrint_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint_4.Click
        ApriElemento(4, True)
    End Sub

    ''' <summary>
    ''' Tab 5 holds the groups; its search filters on Gruppo.
    ''' </summary>
    Private Sub RadioButtonAttivi_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi_5.CheckedChanged
        If RadioButtonAttivi_5.Checked Then CaricaGriglia(5)
    End Sub
    Private Sub RadioButtonRimossi_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRimossi_5.CheckedChanged
        If RadioButtonRimossi_5.Checked Then CaricaGriglia(5)
    End Sub
    Private Sub RadioButtonTutti_5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTutti_5.CheckedChanged
        If RadioButtonTutti_5.Checked Then CaricaGriglia(5)
    End Sub
    Private Sub ButtonAdd_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd_5.Click
        NuovoElemento(5)
    End Sub
    Private Sub ButtonApri_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri_5.Click
        ApriElemento(5)
    End Sub
    ''' <summary>
    ''' Reloads the groups grid with the current Attivo choice and search text.
    ''' </summary>
    Private Sub ButtonCerca_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerca_5.Click
        CaricaGriglia(5)
    End Sub

#End Region

#End Region

End Class
