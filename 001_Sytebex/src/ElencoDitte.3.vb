' Lists companies and lets the user filter, open, print and export them. ButtonCerca_Click queries
' archivioDB into _actElencoDitte, and CaricaGriglia then narrows that table in memory with a
' RowFilter built from the radio buttons and combo boxes, binds it to DataGridElenco and sets
' column visibility and localized headers. Filter controls only re-run CaricaGriglia, while the
' search box and the statistics check box run a new query. Until the first search, _actElencoDitte
' is Nothing and the grid stays empty. The print, export and open handlers all work from the rows
' currently selected in the grid, reading each company's id from the hidden Codice column.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports GestioneDB

Partial Public Class ElencoDitte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from the already loaded table without querying the database. It joins one
    ''' clause per active criterion with " AND ". For example, with Attivi checked, level 2 and
    ''' Comparto "Edil", the filter is "Attivo = 'S' AND Livello = 2 AND Comparto LIKE '" +
    ''' TogliApici("Edil") + archivioDB.CarattereJolly + "'".
    ''' </summary>
    Private Sub CaricaGriglia()
        Dim righe As DataView = New DataView
        Dim filtro As String = ""
        ' Despite its prefix this is an Integer holding the selected level value; 0 means no level
        ' clause.
        Dim strLivello As Integer = 0
        Dim strComparto As String = ""
        Dim strArea As String = ""
        Dim strAzienda As String = ""

        Try
            ' Filter events can fire before any search has loaded the table, for example while the
            ' form is being set up; in that case nothing is bound.
            If _actElencoDitte Is Nothing Then
                Exit Sub
            End If

            ' The filter is applied to the table's own DefaultView, so it stays on that table
            ' until the next call overwrites RowFilter.
            righe = _actElencoDitte.DefaultView

            'imposto filtri
            If RadioButtonAttivi.Checked Then filtro = "Attivo = 'S'" _
                Else If RadioButtonRimossi.Checked Then filtro = "Attivo = 'N'"

            ' With RadioButtonTutti checked no Attivo clause is added above, so filtro can still
            ' be empty here; that is why every later clause checks filtro before adding " AND ".
            ' CInt of a Nothing SelectedValue gives 0, so having no level selected adds no clause.
            strLivello = CInt(ComboBoxLivello.SelectedValue)
            If strLivello > 0 Then
                If filtro <> "" Then filtro += " AND "
                filtro += "Livello = " + strLivello.ToString

            End If

            ' Text is used rather than SelectedValue, so a value typed into the combo filters just
            ' like one picked from the list. Text that is blank after Trim adds no clause.
            strComparto = ComboBoxComparto.Text.Trim
            If strComparto <> "" Then
                If filtro <> "" Then filtro += " AND "
                ' The user's text goes inside single quotes in the filter expression, so it passes
                ' through TogliApici first, and archivioDB.CarattereJolly is appended to end the
                ' LIKE pattern.
                filtro += "Comparto LIKE '" + TogliApici(strComparto) + archivioDB.CarattereJolly + "'"
            End If

            strArea = ComboBoxArea.Text.Trim
            If strArea <> "" Then
                If filtro <> "" Then filtro += " AND "
                filtro += "Area LIKE '" + TogliApici(strArea) + archivioDB.CarattereJolly + "'"
            End If

            strAzienda = ComboBoxAzienda.Text.Trim
            If strAzienda <> "" Then
                If filtro <> "" Then filtro += " AND "
                filtro += "Azienda LIKE '" + TogliApici(strAzienda) + archivioDB.CarattereJolly + "'"
            End If


            'applico filtri
            righe.RowFilter = filtro

            ' An empty filtro clears any earlier RowFilter, so with no criteria set, every row of
            ' the last query is shown.
            DataGridElenco.DataSource = righe

            'imposto intestazioni
            DataGridElenco.Columns("Codice").Visible = False
            ' Codice and Livello are hidden but stay in the grid, because stampaRighe and
            ' ToolStripButtonApri read Cells("Codice") from the selected rows.
            DataGridElenco.Columns("Livello").Visible = False
            ' Visite_Inizio is shown with either permission, while Visite_Periodo and
            ' Visite_Complete need prog_ditta. mnuProgDitta_Sel_Click still reads Visite_Complete
            ' when the column is hidden.
            DataGridElenco.Columns("Visite_Inizio").Visible = CustPermesso("prog_ditta") Or CustPermesso("scadenza_ditta")
            DataGridElenco.Columns("Visite_Periodo").Visible = CustPermesso("prog_ditta")
            DataGridElenco.Columns("Visite_Complete").Visible = CustPermesso("prog_ditta")
            ' The four statistics columns follow the check box. Checking it also re-queries
            ' through ButtonCerca_Click, which then uses the "ElencoDitte" source.
            If Not CheckBoxStatistiche.Checked Then
                DataGridElenco.Columns("M").Visible = False
                DataGridElenco.Columns("F").Visible = False
                DataGridElenco.Columns("RisCan").Visible = False
                DataGridElenco.Columns("RisBio").Visible = False
            Else
                DataGridElenco.Columns("M").Visible = True
                DataGridElenco.Columns("F").Visible = True
                DataGridElenco.Columns("RisCan").Visible = True
                DataGridElenco.Columns("RisBio").Visible = True
            End If

            ' Each header comes from get_VociLingua with a numeric code and a fallback text. The
            ' three level headers come from get_VociLinguaElenco("LivelliDitte", n), with n = 1, 2
            ' and 3 matching the Comparto, Area and Azienda combos.
            DataGridElenco.Columns("RagSoc").HeaderText = systemDB.get_VociLingua(3032, "Nominativo/Ragione Sociale")
            DataGridElenco.Columns("DescLivello").HeaderText = systemDB.get_VociLingua(5451, "Livello")
            DataGridElenco.Columns("Gerarchia").HeaderText = systemDB.get_VociLingua(5570, "Gerarchia")
            DataGridElenco.Columns("Comparto").HeaderText = systemDB.get_VociLinguaElenco("LivelliDitte", 1)
            DataGridElenco.Columns("Area").HeaderText = systemDB.get_VociLinguaElenco("LivelliDitte", 2)
            DataGridElenco.Columns("Azienda").HeaderText = systemDB.get_VociLinguaElenco("LivelliDitte", 3)
            DataGridElenco.Columns("CodClass").HeaderText = systemDB.get_VociLingua(9999, "Codice classificazione")
            DataGridElenco.Columns("RisCan").HeaderText = systemDB.get_VociLingua(5432, "Esp. a cancerogeni")
            DataGridElenco.Columns("RisBio").HeaderText = systemDB.get_VociLingua(5433, "Esp. a chimici")
            DataGridElenco.Columns("Visite_Inizio").HeaderText = systemDB.get_VociLingua(9999, "Inizio visite")
            DataGridElenco.Columns("Visite_Periodo").HeaderText = systemDB.get_VociLingua(9999, "Periodo")
            DataGridElenco.Columns("Visite_Complete").HeaderText = systemDB.get_VociLingua(9999, "Accert. compl.")
            DataGridElenco.Columns("Attivo").HeaderText = systemDB.get_VociLingua(3030, "Attivo")

        Catch ex As Exception
            ' On error the message is shown, and the grid keeps whatever binding and column
            ' settings were already applied before the failure.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Localizes the caption, menus, toolbar and filter controls. Most calls pass the control's
    ''' current Text as the fallback, so the designer text shows when no translation is found.
    ''' </summary>
    Private Sub LeggiLabel()
        ' The caption joins the localized title and archivioDB.NomeArchivioSenzaPath with " - ".
        Me.Text = systemDB.get_VociLingua(9999, "Menu gestione Aziende") + " - " + archivioDB.NomeArchivioSenzaPath

        'etichette menu principale
        Me.mnuStampe.Text = systemDB.get_VociLingua(1021, mnuStampe.Text)
        Me.mnuStampe_Relazione.Text = systemDB.get_VociLingua(9999, mnuStampe_Relazione.Text)
        Me.mnuStampe_RegEsposti.Text = systemDB.get_VociLingua(9999, mnuStampe_RegEsposti.Text)
        Me.mnuStampe_RegEsposti_Modelli.Text = systemDB.get_VociLingua(9999, mnuStampe_RegEsposti_Modelli.Text)
        Me.mnuStampe_RegEsposti_StampaElenco.Text = systemDB.get_VociLingua(9999, mnuStampe_RegEsposti_StampaElenco.Text)
        Me.mnuStampe_RegEsposti_StampaRegistro.Text = systemDB.get_VociLingua(9999, mnuStampe_RegEsposti_StampaRegistro.Text)
        Me.mnuStampe_RegEsposti_StampaRichiestaAnnotazioni.Text = systemDB.get_VociLingua(9999, mnuStampe_RegEsposti_StampaRichiestaAnnotazioni.Text)
        Me.mnuStampe_Certificato.Text = systemDB.get_VociLingua(9999, mnuStampe_Certificato.Text)
        Me.mnuStampe_DOSP.Text = systemDB.get_VociLingua(9999, mnuStampe_DOSP.Text)
        Me.mnuStampe_UltimaVisita.Text = systemDB.get_VociLingua(9999, mnuStampe_UltimaVisita.Text)
        Me.mnuStampe_CartellaNew.Text = systemDB.get_VociLingua(9999, mnuStampe_CartellaNew.Text)
        Me.mnuStampe_CartellaOld.Text = systemDB.get_VociLingua(9999, mnuStampe_CartellaOld.Text)
        Me.mnuStampe_ElencoGiudizi.Text = systemDB.get_VociLingua(9999, mnuStampe_ElencoGiudizi.Text)
        Me.mnuStampe_AnagDitte.Text = systemDB.get_VociLingua(9999, mnuStampe_AnagDitte.Text)
        Me.mnuStampe_TelDitte.Text = systemDB.get_VociLingua(9999, mnuStampe_TelDitte.Text)

        Me.mnuUtil.Text = systemDB.get_VociLingua(1009, mnuUtil.Text)
        ' Unlike its neighbours, this entry passes a fixed fallback instead of the menu's current
        ' Text.
        Me.mnuUtil_Progr.Text = systemDB.get_VociLingua(1075, "Programmazione accertamenti")
        Me.mnuUtil_Esporta.Text = systemDB.get_VociLingua(9999, mnuUtil_Esporta.Text)
        Me.mnuUtil_EsportaStat.Text = systemDB.get_VociLingua(9999, mnuUtil_EsportaStat.Text)
        Me.mnuUtil_Prestazioni.Text = systemDB.get_VociLingua(9999, mnuUtil_Prestazioni.Text)
        Me.mnuUtil_Prestazioni_Giudizi.Text = systemDB.get_VociLingua(9999, mnuUtil_Prestazioni_Giudizi.Text)
        Me.mnuUtil_Prestazioni_Visite.Text = systemDB.get_VociLingua(9999, mnuUtil_Prestazioni_Visite.Text)
        Me.mnuUtil_Prestazioni_Esami.Text = systemDB.get_VociLingua(9999, mnuUtil_Prestazioni_Esami.Text)
        Me.mnuUtil_Prestazioni_Vaccinazioni.Text = systemDB.get_VociLingua(9999, mnuUtil_Prestazioni_Vaccinazioni.Text)
        Me.mnuUtil_Prestazioni_Sopralluoghi.Text = systemDB.get_VociLingua(9999, mnuUtil_Prestazioni_Sopralluoghi.Text)
        Me.mnuUtil_Prestazioni_Fatturabili.Text = systemDB.get_VociLingua(9999, mnuUtil_Prestazioni_Fatturabili.Text)
        Me.mnuUtil_Elenchi.Text = systemDB.get_VociLingua(9999, mnuUtil_Elenchi.Text)
        Me.mnuUtil_Elenchi_AnamLav.Text = systemDB.get_VociLingua(9999, mnuUtil_Elenchi_AnamLav.Text)
        Me.mnuUtil_Elenchi_Infortuni.Text = systemDB.get_VociLingua(9999, mnuUtil_Elenchi_Infortuni.Text)
        Me.mnuUtil_Elenchi_AccertRichiesti.Text = systemDB.get_VociLingua(9999, mnuUtil_Elenchi_AccertRichiesti.Text)
        Me.mnuUtil_Allegati.Text = systemDB.get_VociLingua(9999, mnuUtil_Allegati.Text)
        Me.mnuUtil_Rimuovi.Text = systemDB.get_VociLingua(1045, mnuUtil_Rimuovi.Text)
        Me.mnuUtil_Ripristina.Text = systemDB.get_VociLingua(1046, mnuUtil_Ripristina.Text)

        'etichette mnuProgrDitta
        Me.mnuProgrDitta.Text = systemDB.get_VociLingua(9999, mnuProgrDitta.Text)
        Me.mnuProgDitta_Sel.Text = systemDB.get_VociLingua(9999, mnuProgDitta_Sel.Text)
        Me.mnuProgDitta_Elenco.Text = systemDB.get_VociLingua(9999, mnuProgDitta_Elenco.Text)
        Me.mnuProgDitta_SetTrue.Text = systemDB.get_VociLingua(9999, mnuProgDitta_SetTrue.Text)
        Me.mnuProgDitta_SetFalse.Text = systemDB.get_VociLingua(9999, mnuProgDitta_SetFalse.Text)

        'etichette mnuScadenzaditta
        Me.mnuScadenzaDitta.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta.Text)
        Me.mnuScadenzaDitta_Sel.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Sel.Text)
        Me.mnuScadenzaDitta_Sel_scadute.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Sel_scadute.Text)
        Me.mnuScadenzaDitta_Sel_vuote.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Sel_vuote.Text)
        Me.mnuScadenzaDitta_Sel_periodo.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Sel_periodo.Text)
        Me.mnuScadenzaDitta_Stampa.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Stampa.Text)
        Me.mnuScadenzaDitta_Stampa_ditte.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Stampa_ditte.Text)
        Me.mnuScadenzaDitta_Stampa_ditteLav.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Stampa_ditteLav.Text)
        Me.mnuScadenzaDitta_Mod.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Mod.Text)
        Me.mnuScadenzaDitta_Mod_input.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Mod_input.Text)
        Me.mnuScadenzaDitta_Mod_visitaPrev.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Mod_visitaPrev.Text)
        Me.mnuScadenzaDitta_Mod_visitaPrima.Text = systemDB.get_VociLingua(9999, mnuScadenzaDitta_Mod_visitaPrima.Text)

        'etichette toolstrip
        Me.ToolStripButtonSeleziona.Text = systemDB.get_VociLingua(5573, ToolStripButtonSeleziona.Text)
        Me.ToolStripButtonAdd.Text = systemDB.get_VociLingua(3054, ToolStripButtonAdd.Text)
        Me.ToolStripButtonApri.Text = systemDB.get_VociLingua(5566, ToolStripButtonApri.Text)
        Me.ToolStripButtonStampaElenco.Text = systemDB.get_VociLingua(9999, ToolStripButtonStampaElenco.Text)
        Me.ToolStripButtonExcel.Text = systemDB.get_VociLingua(9999, ToolStripButtonExcel.Text)

        'etichette form
        Me.RadioButtonAttivi.Text = systemDB.get_VociLingua(3023, RadioButtonAttivi.Text)
        Me.RadioButtonRimossi.Text = systemDB.get_VociLingua(3024, RadioButtonRimossi.Text)
        Me.RadioButtonTutti.Text = systemDB.get_VociLingua(3025, RadioButtonTutti.Text)
        Me.LabelLivello.Text = systemDB.get_VociLingua(5451, LabelLivello.Text)

        Me.LabelRagSoc.Text = systemDB.get_VociLingua(9999, LabelRagSoc.Text)
        Me.LabelComparto.Text = systemDB.get_VociLingua(9999, LabelComparto.Text)
        Me.LabelArea.Text = systemDB.get_VociLingua(9999, LabelArea.Text)
        Me.LabelAzienda.Text = systemDB.get_VociLingua(9999, LabelAzienda.Text)

        Me.CheckBoxStatistiche.Text = systemDB.get_VociLingua(5571, CheckBoxStatistiche.Text)

        ' The search button has no caption to localize, so its localized label is shown as a
        ' tooltip.
        ToolTip1.SetToolTip(Me.ButtonCerca, systemDB.get_VociLingua(3052, "Cerca"))

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both on the button being cleared and on the one being set. Testing
    ''' Checked makes each switch between the three radio buttons reload the grid once instead of
    ''' twice.
    ''' </summary>
    Private Sub RadioButtonAttivi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi.CheckedChanged

        If RadioButtonAttivi.Checked Then CaricaGriglia()

    End Sub

    Private Sub RadioButtonRimossi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonRimossi.CheckedChanged

        If RadioButtonRimossi.Checked Then CaricaGriglia()

    End Sub

    Private Sub RadioButtonTutti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTutti.CheckedChanged

        If RadioButtonTutti.Checked Then CaricaGriglia()

    End Sub

    ''' <summary>
    ''' Changing the level only re-filters the loaded rows; no query is run.
    ''' </summary>
    Private Sub ComboBoxLivello_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLivello.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    ''' <summary>
    ''' SelectedValueChanged covers picks from the list, and the KeyDown handler below applies typed
    ''' text when Enter is pressed.
    ''' </summary>
    Private Sub ComboBoxComparto_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxComparto.SelectedValueChanged
        CaricaGriglia()
    End Sub

    Private Sub ComboBoxComparto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxComparto.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            CaricaGriglia()
        End If
    End Sub

    Private Sub ComboBoxArea_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxArea.SelectedValueChanged
        CaricaGriglia()
    End Sub

    Private Sub ComboBoxArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxArea.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            CaricaGriglia()
        End If
    End Sub

    Private Sub ComboBoxAzienda_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxAzienda.SelectedValueChanged
        CaricaGriglia()
    End Sub

    Private Sub ComboBoxAzienda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxAzienda.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            CaricaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box acts as a click on ButtonCerca, so it runs a new database query
    ''' rather than an in-memory filter.
    ''' </summary>
    Private Sub TextBoxCerca_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ButtonCerca_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The only handler here that loads _actElencoDitte. It queries with the search text, then
    ''' calls CaricaGriglia so the current radio and combo filters are applied to the new rows. The
    ''' Finally block turns the progress bar off even when the query or the grid setup throws.
    ''' </summary>
    Private Sub ButtonCerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCerca.Click
        Try
            'attivo progress bar
            Global.Sytebex.MainMenu.ProgressBar_Attiva(151, 50, False, "", False)
            Global.Sytebex.MainMenu.ProgressBar_Incrementa()

            Dim filtro As String
            ' The trimmed search text is passed as the filter argument to GetDataTable; an empty
            ' string is passed on unchanged.
            filtro = TextBoxCerca.Text.Trim()
            ' The "ElencoDitte" source is used when statistics are requested or the user has
            ' scadenza_ditta; otherwise "ElencoDitte_noStat" is used.
            If CheckBoxStatistiche.Checked Or VersioniCustom.CustPermesso("scadenza_ditta") Then
                _actElencoDitte = archivioDB.GetDataTable("ElencoDitte", filtro, 0, #1/1/1900#)
            Else
                _actElencoDitte = archivioDB.GetDataTable("ElencoDitte_noStat", filtro, 0, #1/1/1900#)
            End If

            Global.Sytebex.MainMenu.ProgressBar_Incrementa()
            CaricaGriglia()
            Global.Sytebex.MainMenu.ProgressBar_Incrementa()
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            'disattivo progress bar
            Global.Sytebex.MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    ''' <summary>
    ''' The query source depends on this check box, so toggling it repeats the whole search instead
    ''' of only changing column visibility.
    ''' </summary>
    Private Sub CheckBoxStatistiche_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxStatistiche.CheckedChanged
        ButtonCerca_Click(sender, e)
    End Sub

    ''' <summary>
    ''' After colouring and calling Aggiorna, focus goes to the search box so the user can type and
    ''' press Enter at once.
    ''' </summary>
    Private Sub ElencoDitte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ColoraForm(Me)
        Aggiorna()
        TextBoxCerca.Select()

    End Sub

    ''' <summary>
    ''' ColoraForm runs again on each resize, as well as once on load.
    ''' </summary>
    Private Sub ElencoDitte_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' A double-click opens the first selected row through the same path as the Apri button.
    ''' </summary>
    Private Sub DataGridElenco_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridElenco.DoubleClick
        ToolStripButtonApri_Click(sender, e)
    End Sub

    ''' <summary>
    ''' RowStateChanged is raised for each row whose state changes, including selection. Loops that
    ''' select many rows, such as mnuProgDitta_Sel_Click or ToolStripButtonSeleziona_Click,
    ''' therefore call AggiornaSelezionati once per changed row.
    ''' </summary>
    Private Sub DataGridElenco_RowStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles DataGridElenco.RowStateChanged
        AggiornaSelezionati()
    End Sub

    ''' <summary>
    ''' Collects the Codice of each selected row and passes the list to stampaMultipla with "D".
    ''' Scanning Rows rather than SelectedRows keeps grid order: if rows 0 and 2 are selected with
    ''' Codice 15 and 8, lstId is {15, 8}.
    ''' </summary>
    Private Sub stampaRighe(ByVal tipo As FunzioniStampa.TipoStampa)
        Dim visId As Integer = 0
        Dim lstId As New List(Of Integer)
        Dim i As Integer = 0

        Try

            ' Nothing is printed without a selection; the user gets a warning instead.
            If DataGridElenco.SelectedRows.Count = 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            lstId.Clear()
            For i = 0 To DataGridElenco.Rows.Count - 1
                If DataGridElenco.Rows(i).Selected Then
                    visId = CInt(DataGridElenco.Rows(i).Cells("Codice").Value)
                    lstId.Add(visId)
                End If
            Next
            ' After the selection check above, this count is normally at least 1.
            If lstId.Count > 0 Then
                stampaMultipla(tipo, "D", lstId, True, True)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Selects exactly the rows whose Visite_Complete is "N" and deselects every other row, so any
    ''' previous selection is replaced. A DBNull value converts to "" and leaves that row
    ''' unselected.
    ''' </summary>
    Private Sub mnuProgDitta_Sel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProgDitta_Sel.Click
        Dim i As Integer
        Try
            For i = 0 To DataGridElenco.Rows.Count - 1
                DataGridElenco.Rows(i).Selected =
                    DataGridElenco.Rows(i).Cells("Visite_Complete").Value.ToString = "N"
            Next i

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Id 0 asks ApriScheda for a new company record.
    ''' </summary>
    Private Sub ToolStripButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAdd.Click
        ApriScheda("Ditta", 0, 0, 0, "")
    End Sub

    ''' <summary>
    ''' Only the first selected row is opened. With no selection, or a Codice of 0, intMedico stays
    ''' 0 and nothing opens.
    ''' </summary>
    Private Sub ToolStripButtonApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonApri.Click
        Dim intMedico As Integer = 0

        Try

            If DataGridElenco.SelectedRows.Count > 0 Then intMedico = CInt(DataGridElenco.SelectedRows(0).Cells("Codice").Value)
            If intMedico > 0 Then ApriScheda("Ditta", intMedico, 0, 0, "")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a printable list from the selected rows: a title, header lines with the date and
    ''' archive name, the active selection criteria, and one page of two-column rows (Gerarchia,
    ''' DescLivello). The result is passed to stampaElenco.
    ''' </summary>
    Private Sub ToolStripButtonStampaElenco_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonStampaElenco.Click
        Dim listaInfoStampa As New Record_ElencoStampa_Tes
        Dim i As Integer
        Dim riga As String
        Dim infoPagina As New Record_ElencoStampa_Det
        Dim cercaTxt As String = ""

        Dim d As Integer = 0

        Try

            If DataGridElenco.SelectedRows.Count = 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            listaInfoStampa.Reset(False)
            infoPagina.Reset(False)
            listaInfoStampa.tipo = "elencoDitte"
            ' Two columns, matching the two values put into each row array below.
            listaInfoStampa.numColonne = 2

            'titolo
            listaInfoStampa.titolo = systemDB.get_VociLingua(5210, "Menu gestione Aziende")

            'intestazione
            infoPagina.intestazioneElenco = systemDB.get_VociLingua(9999, "Aziende")

            'righe testata
            'Estrazione del XX-XX-XXXX
            riga = systemDB.get_VociLingua(3770, "Estrazione del") + " " + Now.Date.ToShortDateString
            listaInfoStampa.righeTestata.Add(riga)
            'archivio
            riga = systemDB.get_VociLingua(3771, "Archivio") + ": " + archivioDB.NomeArchivioSenzaPath
            listaInfoStampa.righeTestata.Add(riga)

            'righe criteri selezione
            'attivo S/N
            If RadioButtonAttivi.Checked Then
                riga = RadioButtonAttivi.Text
                listaInfoStampa.criteriSel.Add(riga)
            ElseIf RadioButtonRimossi.Checked Then
                riga = RadioButtonRimossi.Text
                listaInfoStampa.criteriSel.Add(riga)
            End If

            ' The level criterion is listed only when the value is above 0, the same rule
            ' CaricaGriglia uses when building its filter.
            d = CInt(ComboBoxLivello.SelectedValue)
            If d > 0 Then
                riga = LabelLivello.Text + " = " + ComboBoxLivello.Text
                listaInfoStampa.criteriSel.Add(riga)
            End If


            'filtro cerca
            cercaTxt = TextBoxCerca.Text.Trim
            ' The search text is shown with a trailing "*" added when it lacks one; for example,
            ' "Rossi" prints as the localized "Descrizione = Rossi*".
            If cercaTxt <> "" Then
                If Not cercaTxt.EndsWith("*") Then cercaTxt += "*"
                riga = systemDB.get_VociLingua(5213, "Descrizione") + " = " + cercaTxt
                listaInfoStampa.criteriSel.Add(riga)
            End If

            'righe elenco
            For i = 0 To DataGridElenco.Rows.Count - 1
                If DataGridElenco.Rows(i).Selected Then
                    Dim arValori() As String = {DataGridElenco.Rows(i).Cells("Gerarchia").Value.ToString,
                                                DataGridElenco.Rows(i).Cells("DescLivello").Value.ToString}
                    infoPagina.righeElenco.Add(arValori)
                End If
            Next
            ' The row count is appended to the page heading; with three selected rows it reads
            ' "Aziende   (3)" when the fallback text is used.
            If infoPagina.righeElenco.Count > 0 Then
                infoPagina.intestazioneElenco += "   (" + infoPagina.righeElenco.Count.ToString + ")"
                listaInfoStampa.pagineRighe.Add(infoPagina)
                stampaElenco(listaInfoStampa, True, False)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The export is gated on having at least one selected row, then the whole DataGridElenco is
    ''' handed to XLS_EsportaGriglia.
    ''' </summary>
    Private Sub ToolStripButtonExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonExcel.Click
        Try
            If DataGridElenco.SelectedRows.Count = 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun elemento selezionato"))
                Exit Sub
            End If

            Dim completato As Integer = XLS_EsportaGriglia(Me.DataGridElenco)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Inverts the selection of every row. With nothing selected it selects all rows, and each
    ''' change raises RowStateChanged.
    ''' </summary>
    Private Sub ToolStripButtonSeleziona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSeleziona.Click
        Dim i As Integer
        Try
            For i = 0 To DataGridElenco.Rows.Count - 1
                DataGridElenco.Rows(i).Selected = Not DataGridElenco.Rows(i).Selected
            Next i

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

End Class
