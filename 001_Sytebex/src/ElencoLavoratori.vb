''' <summary>
''' The list of the workers of the archive (Anagrafiche > Lavoratori), modelled on ElencoDitte:
''' search by name, open or add a worker, and narrow the list with the criteria chosen in
''' SelezioneLavoratori, which the add-on (CustPermesso("criteri_salva")) lets keep in the archive as numbered sets.
''' </summary>
Partial Public Class ElencoLavoratori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the rows of the last search. CaricaGriglia filters this table in memory, so the status
    ''' radio buttons change the view without a new query. It stays Nothing until the first search.
    ''' </summary>
    Private _actElenco As DataTable   'usato dalla ricerca dinamica.
    ' The criteria of the advanced selection; empty means every worker.
    Private _criteri As New List(Of Record_SelezioneCriteri)
    ' Set while the list of saved sets is refilled, so its selection events load nothing.
    Private _caricamento As Boolean = False

    ''' <summary>
    ''' Called on Load to set the texts, the add-on controls, the saved sets and the criteria text.
    ''' It runs no search, so the grid stays empty until ButtonCerca_Click.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            LeggiLabel()
            ' Saving, loading and deleting sets of criteria are an add-on item: hidden without it
            Dim salvaCriteri As Boolean = VersioniCustom.CustPermesso("criteri_salva")
            ' The combo and the save and delete buttons follow the add-on; the criteria and reset
            ' buttons are not touched here.
            ToolStripSeparator2.Visible = salvaCriteri
            ToolStripComboBoxCriteri.Visible = salvaCriteri
            ToolStripButtonCriteriSalva.Visible = salvaCriteri
            ToolStripButtonCriteriElimina.Visible = salvaCriteri
            ' Refilled with code 0, so no saved set shows as chosen while the current criteria are
            ' described below.
            RiempiCombo()
            MostraCriteri()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LeggiLabel()
        Me.Text = systemDB.get_VociLingua(9999, "Menu gestione Lavoratori") + " - " + archivioDB.NomeArchivioSenzaPath
        Me.ToolStripButtonSeleziona.Text = systemDB.get_VociLingua(5573, ToolStripButtonSeleziona.Text)
        Me.ToolStripButtonAdd.Text = systemDB.get_VociLingua(3054, ToolStripButtonAdd.Text)
        Me.ToolStripButtonApri.Text = systemDB.get_VociLingua(5566, ToolStripButtonApri.Text)
        Me.ToolStripButtonCriteri.Text = systemDB.get_VociLingua(9999, ToolStripButtonCriteri.Text)
        Me.ToolStripButtonCriteriReset.Text = systemDB.get_VociLingua(9999, ToolStripButtonCriteriReset.Text)
        Me.ToolStripButtonCriteriSalva.Text = systemDB.get_VociLingua(9999, ToolStripButtonCriteriSalva.Text)
        Me.ToolStripButtonCriteriElimina.Text = systemDB.get_VociLingua(9999, ToolStripButtonCriteriElimina.Text)
        Me.RadioButtonAttivi.Text = systemDB.get_VociLingua(3023, RadioButtonAttivi.Text)
        Me.RadioButtonRimossi.Text = systemDB.get_VociLingua(3024, RadioButtonRimossi.Text)
        Me.RadioButtonTutti.Text = systemDB.get_VociLingua(3025, RadioButtonTutti.Text)
        Me.LabelNome.Text = systemDB.get_VociLingua(3032, LabelNome.Text)
        Me.ButtonCerca.Text = systemDB.get_VociLingua(3052, ButtonCerca.Text)
        Me.CheckBoxGiudizio.Text = systemDB.get_VociLingua(9999, CheckBoxGiudizio.Text)
        Me.CheckBoxOR.Text = systemDB.get_VociLingua(9999, CheckBoxOR.Text)
        Me.LabelCriteri.Text = systemDB.get_VociLingua(9999, LabelCriteri.Text)
    End Sub

    ''' <summary>The sets of criteria kept in the archive; code 0 is "none".</summary>
    Private Sub RiempiCombo(Optional ByVal codice As Integer = 0)
        Try
            _caricamento = True
            ' Binding the source and setting SelectedValue raise SelectedIndexChanged, and the
            ' flag above makes that handler return at once.
            With ToolStripComboBoxCriteri.ComboBox
                .DataSource = archivioDB.GetDataTable("ListatCriteriSelezioneSel")
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
                ' Code 0 chooses no saved set; after a save, the new code selects the set just
                ' stored.
                .SelectedValue = codice
            End With
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ' Reset in Finally, so a failed read cannot leave the combo ignoring later choices.
            _caricamento = False
        End Try
    End Sub

    Private Sub MostraCriteri()
        ' Called after every change of _criteri, so the text box matches what the next search will
        ' use.
        TextBoxCriteri.Text = archivioDB.GetDescrizioneSelezioneCriteri(_criteri)
    End Sub

    Private Sub AggiornaSelezionati()
        Try
            ' Counts the rows shown after the status filter. For example, 3 selected out of 120
            ' shown gives "Selezionati: 3/120" in the chosen language.
            Me.LabelSelezionati.Text = systemDB.get_VociLingua(5672, "Selezionati") + ": " + DataGridElenco.SelectedRows.Count.ToString + "/" + DataGridElenco.RowCount.ToString
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the workers whose name starts with the text searched, marks in CriterioAtt those that
    ''' meet the criteria, and shows them.
    ''' </summary>
    Private Sub ButtonCerca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCerca.Click
        Try
            ' The bar is started, stepped three times and stopped in Finally, so it is cleared
            ' even when a query fails.
            Global.Sytebex.MainMenu.ProgressBar_Attiva(151, 50, False, "", False)
            Global.Sytebex.MainMenu.ProgressBar_Incrementa()
            ' With CheckBoxGiudizio a different query is used, and CaricaGriglia then shows its
            ' judgement columns.
            If CheckBoxGiudizio.Checked Then
                _actElenco = archivioDB.GetDataTable("ElencoLavoratoriGiudizio", TextBoxCerca.Text.Trim, 0, #1/1/1900#)
            Else
                _actElenco = archivioDB.GetDataTable("ElencoLavoratori", TextBoxCerca.Text.Trim, 0, #1/1/1900#)
            End If
            Global.Sytebex.MainMenu.ProgressBar_Incrementa()
            ' Each worker is checked on its own against the criteria, with one archive call per
            ' row and the CheckBoxOR state passed along. The result is written as "S" or "N" into
            ' CriterioAtt. With no criteria, the column keeps the value the query returned.
            If _criteri.Count > 0 Then
                For Each r As DataRow In _actElenco.Rows
                    r.Item("CriterioAtt") = If(archivioDB.CheckLavoratoreRispettaCriteri(CInt(r.Item("Codice")), _criteri, CheckBoxOR.Checked), "S", "N")
                Next
            End If
            Global.Sytebex.MainMenu.ProgressBar_Incrementa()
            CaricaGriglia()
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            Global.Sytebex.MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    Private Sub CaricaGriglia()
        Dim righe As DataView
        ' The grid always requires CriterioAtt = 'S'. The status radio buttons add a condition and
        ' Tutti adds none, so Attivi gives "CriterioAtt = 'S' AND Attivo = 'S'".
        Dim filtro As String = "CriterioAtt = 'S'"
        Try
            ' Before the first search there is nothing to show.
            If _actElenco Is Nothing Then Exit Sub
            righe = _actElenco.DefaultView
            If RadioButtonAttivi.Checked Then
                filtro += " AND Attivo = 'S'"
            ElseIf RadioButtonRimossi.Checked Then
                filtro += " AND Attivo = 'N'"
            End If
            ' The filter is set on the DefaultView of the cached table, so switching status never
            ' queries the archive again.
            righe.RowFilter = filtro
            DataGridElenco.DataSource = righe

            ' The key columns and the criteria flag are hidden, and the two judgement columns show
            ' only with CheckBoxGiudizio. Every column named here must come back from the query,
            ' since a missing name raises into the handler below.
            DataGridElenco.Columns("Codice").Visible = False
            DataGridElenco.Columns("CodDitta").Visible = False
            DataGridElenco.Columns("CodGruppo").Visible = False
            DataGridElenco.Columns("CriterioAtt").Visible = False
            DataGridElenco.Columns("DataGiudizio").Visible = CheckBoxGiudizio.Checked
            DataGridElenco.Columns("Mans_Giudizio").Visible = CheckBoxGiudizio.Checked
            DataGridElenco.Columns("Nome").HeaderText = systemDB.get_VociLingua(3032, "Nominativo")
            DataGridElenco.Columns("Sesso").HeaderText = systemDB.get_VociLingua(9999, "Sesso")
            DataGridElenco.Columns("Nato_Data").HeaderText = systemDB.get_VociLingua(9999, "Data di nascita")
            DataGridElenco.Columns("CF").HeaderText = systemDB.get_VociLingua(9999, "Codice fiscale")
            DataGridElenco.Columns("Mansione").HeaderText = systemDB.get_VociLingua(3656, "Mansione")
            DataGridElenco.Columns("Ditta").HeaderText = systemDB.get_VociLingua(9999, "Unità locale")
            DataGridElenco.Columns("Gruppo").HeaderText = systemDB.get_VociLingua(9999, "Gruppo")
            ' The three company levels take their headings from the LivelliDitte list, levels 1 to
            ' 3.
            DataGridElenco.Columns("Comparto").HeaderText = systemDB.get_VociLinguaElenco("LivelliDitte", 1)
            DataGridElenco.Columns("Area").HeaderText = systemDB.get_VociLinguaElenco("LivelliDitte", 2)
            DataGridElenco.Columns("Azienda").HeaderText = systemDB.get_VociLinguaElenco("LivelliDitte", 3)
            DataGridElenco.Columns("Sede").HeaderText = systemDB.get_VociLingua(9999, "Sede")
            DataGridElenco.Columns("RapportoLavoro").HeaderText = systemDB.get_VociLingua(9999, "Rapporto di lavoro")
            DataGridElenco.Columns("Orario").HeaderText = systemDB.get_VociLingua(9999, "Orario")
            DataGridElenco.Columns("DataGiudizio").HeaderText = systemDB.get_VociLingua(9999, "Data giudizio")
            DataGridElenco.Columns("Mans_Giudizio").HeaderText = systemDB.get_VociLingua(5639, "Idoneità alla mansione specifica")
            DataGridElenco.Columns("Attivo").HeaderText = systemDB.get_VociLingua(3030, "Attivo")
            ' The row count changes with the filter, so the counter is refreshed here too.
            AggiornaSelezionati()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens SelezioneLavoratori on a copy of the current criteria; the list is searched again
    ''' only when the dialog confirms new ones.
    ''' </summary>
    Private Sub ToolStripButtonCriteri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonCriteri.Click
        Dim finestra As New SelezioneLavoratori
        Try
            finestra._extElencoSelezioneCriteri = New List(Of Record_SelezioneCriteri)(_criteri)
            finestra.ShowDialog(Me)
            ' When the dialog was not confirmed, the current criteria, the combo and the list stay
            ' as they were.
            If finestra._nuoviCriteri Then
                _criteri = New List(Of Record_SelezioneCriteri)(finestra._extElencoSelezioneCriteri)
                ' The new criteria are not a saved set, so the combo goes back to code 0.
                RiempiCombo()
                MostraCriteri()
                ButtonCerca_Click(sender, e)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ' Disposed in Finally, even when the dialog or the search raised.
            finestra.Dispose()
        End Try
    End Sub

    Private Sub ToolStripButtonCriteriReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonCriteriReset.Click
        ' Emptying the criteria and searching again brings back the plain search by name.
        _criteri.Clear()
        RiempiCombo()
        MostraCriteri()
        ButtonCerca_Click(sender, e)
    End Sub

    Private Sub ToolStripButtonCriteriSalva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonCriteriSalva.Click
        Dim codice As Integer
        Try
            ' An empty set of criteria is refused with a beep.
            If _criteri.Count = 0 Then
                Beep()
                Exit Sub
            End If
            ' The save returns the new set's code. A value above 0 refills the combo with that set
            ' chosen, while _caricamento keeps the criteria from being reloaded.
            codice = archivioDB.Table_SelezioneCriteri_Save(_criteri, True)
            If codice > 0 Then RiempiCombo(codice)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonCriteriElimina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonCriteriElimina.Click
        ' Code 0, the "none" entry, is refused with a beep.
        Dim codice As Integer = CInt(ToolStripComboBoxCriteri.ComboBox.SelectedValue)
        Try
            If codice <= 0 Then
                Beep()
                Exit Sub
            End If
            If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(9999, "Eliminare i criteri salvati?")) = MsgBoxResult.Yes Then
                ' Only the stored set is deleted; the current criteria are kept, and the combo
                ' falls back to "none".
                archivioDB.Table_SelezioneCriteri_Delete(codice, True)
                RiempiCombo()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>Choosing a saved set makes it the current criteria.</summary>
    Private Sub ToolStripComboBoxCriteri_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBoxCriteri.SelectedIndexChanged
        Dim codice As Integer
        Try
            If _caricamento Then Exit Sub
            codice = CInt(ToolStripComboBoxCriteri.ComboBox.SelectedValue)
            ' Choosing "none" keeps the current criteria and does not search.
            If codice > 0 Then
                ' The stored set replaces the current criteria outright, and the list is searched
                ' again.
                _criteri = archivioDB.Table_SelezioneCriteri_Get(codice)
                MostraCriteri()
                ButtonCerca_Click(sender, e)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAttivi.CheckedChanged, RadioButtonRimossi.CheckedChanged, RadioButtonTutti.CheckedChanged
        ' A switch raises CheckedChanged for the button losing the check and the one gaining it.
        ' Only the latter reloads, and only the in-memory filter changes.
        If CType(sender, RadioButton).Checked Then CaricaGriglia()
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxGiudizio.CheckedChanged, CheckBoxOR.CheckedChanged
        ' Either box changes the query or the way criteria are checked, so the search runs again
        ' with the current text.
        ButtonCerca_Click(sender, e)
    End Sub

    Private Sub TextBoxCerca_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca.KeyDown
        ' Enter runs the search with the current text.
        If (e.KeyCode = Keys.Enter) Then ButtonCerca_Click(sender, e)
    End Sub

    Private Sub ElencoLavoratori_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ColoraForm(Me)
        Aggiorna()
        ' The cursor starts in the search box, so typing a name and pressing Enter gives the first
        ' list.
        TextBoxCerca.Select()
    End Sub

    Private Sub ElencoLavoratori_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    Private Sub DataGridElenco_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridElenco.DoubleClick
        ToolStripButtonApri_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridElenco.SelectionChanged
        ' Each selection change, including each row toggled by ToolStripButtonSeleziona, refreshes
        ' the counter.
        AggiornaSelezionati()
    End Sub

    Private Sub ToolStripButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAdd.Click
        ' A code of 0 opens the personal data of a new worker.
        ApriScheda("Lavoratore", 0, 0, 0, "")
    End Sub

    Private Sub ToolStripButtonApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonApri.Click
        Dim codice As Integer = 0
        Try
            ' Only the first selected row opens. With no selection the code stays 0 and nothing
            ' opens.
            If DataGridElenco.SelectedRows.Count > 0 Then codice = CInt(DataGridElenco.SelectedRows(0).Cells("Codice").Value)
            If codice > 0 Then ApriScheda("Lavoratore", codice, 0, 0, "")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ToolStripButtonSeleziona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSeleziona.Click
        For i As Integer = 0 To DataGridElenco.Rows.Count - 1
            ' Every row flips its own selection, so selected rows become unselected and the rest
            ' become selected.
            DataGridElenco.Rows(i).Selected = Not DataGridElenco.Rows(i).Selected
        Next i
    End Sub

End Class
