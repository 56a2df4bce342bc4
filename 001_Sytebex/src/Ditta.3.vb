' Loads and shows one company record in the Ditta form, with its related lists on tabs and a
' parent/level choice. Load wires indexed arrays to the per-tab controls, drops a tab when the
' "gruppiLav" permission is absent, and starts in read state. Aggiorna runs again from Activated
' unless the form is in edit state. It either clears the form for a new record (codiceDitta = 0)
' or loads the record and fills _actElenco and the grids, then applies filters, title and
' permission-driven menus. CambiaStato switches toolbar and menu enablement between "read" and
' "edit" and sets the _modificato flag that FormClosing checks.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Ditta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' attivaForm is True when called from Activated, so the user's filter radio buttons and search
    ''' text survive the refresh; False resets them. The Finally block turns the progress bar off on
    ''' every path, including after an error reported by ExceptionMessage.
    ''' </summary>
    Public Sub Aggiorna(Optional ByVal attivaForm As Boolean = False)

        Dim livello As Integer = -1

        Try

            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)

            MainMenu.ProgressBar_Incrementa()

            ' Setting a ComboBox DataSource can raise its selection events, so _formAttivo is
            ' False only while the level combo is rebound.
            _formAttivo = False

            Call RiempiComboLivello()

            _formAttivo = True

            MainMenu.ProgressBar_Incrementa()

            ' aggiorno il contenuto del form
            If codiceDitta = 0 Then
                ' A zero code means a new company. The form is cleared and put straight into edit,
                ' so Activated will not call Aggiorna again until the state leaves edit.
                _editabile = True
                _recordAttivo = True
                Reset()
                CambiaStato("edit")
            Else
                _editabile = True
                Carica(codiceDitta)

                MainMenu.ProgressBar_Incrementa()

                ' carico gli array di elenco
                With FunzioniLoc.archivioDB
                    ' The loop stops one page before the last tab page, whose list (index 6) is
                    ' loaded after it. Example: with 7 pages i runs 0 to 5. With 6 pages, as after
                    ' Load removes a tab, i runs 0 to 4 and Case 5 (ElencoGruppiDitta) is not
                    ' loaded.
                    For i As Integer = 0 To TabControl1.TabPages.Count - 2
                        Select Case i
                            Case 0
                                _actElenco(i) = .GetDataTable("ElencoAllegatiDitta", codiceDitta.ToString, 0, #1/1/1900#)
                            Case 1
                                ' With the "gruppiLav" permission the workers list comes from the
                                ' group-aware query instead of the plain one.
                                If VersioniCustom.CustPermesso("gruppiLav") Then
                                    _actElenco(i) = .GetDataTable("ElencoLavoratoriDitta_Gruppo", codiceDitta.ToString, 0, #1/1/1900#)
                                Else
                                    _actElenco(i) = .GetDataTable("ElencoLavoratoriDitta", codiceDitta.ToString, 0, #1/1/1900#)
                                End If
                            Case 2
                                _actElenco(i) = .GetDataTable("ElencoMansioniDitta", codiceDitta.ToString, 0, #1/1/1900#)
                            Case 3
                                _actElenco(i) = .GetDataTable("ElencoNoteDitta", codiceDitta.ToString, 0, #1/1/1900#)
                            Case 4
                                _actElenco(i) = .GetDataTable("ElencoSopralluoghiDitta", codiceDitta.ToString, 0, #1/1/1900#)
                            Case 5
                                _actElenco(i) = .GetDataTable("ElencoGruppiDitta", codiceDitta.ToString, 0, #1/1/1900#)
                        End Select

                        ' Each table is bound to its grid as soon as it is fetched, and the
                        ' progress bar advances once per tab.
                        CaricaGriglia(i)

                        MainMenu.ProgressBar_Incrementa()

                    Next

                    ' Index 6 is fetched whatever the tab count, so its grid is always filled for
                    ' an existing company.
                    _actElenco(6) = .GetDataTable("ElencoStampeDitta", codiceDitta.ToString, 0, #1/1/1900#)
                    CaricaGriglia(6)

                    MainMenu.ProgressBar_Incrementa()

                End With

                ' Entering read clears _modificato and sets the remove/restore menu items from
                ' _recordAttivo.
                CambiaStato("read")
            End If

            Call LeggiLabel()

            ' cambio il titolo del form in modo da poter gestire la ditta
            If codiceDitta = 0 Then
                ' A new record gets the "?" suffix; an existing one gets the D_nomeGerarchia
                ' attribute of its code.
                Me.Text &= " - ?"
            Else
                Me.Text &= " - " & FunzioniLoc.archivioDB.GetAttributo("D_nomeGerarchia", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
            End If

            MainMenu.ProgressBar_Incrementa()

            ' Only a non-activation refresh puts every tab back to the "attivi" filter with an
            ' empty search box and a visible grid.
            If Not attivaForm Then
                RadioButtonAttivi_0.Checked = True
                RadioButtonAttivi_1.Checked = True
                RadioButtonAttivi_2.Checked = True
                RadioButtonAttivi_3.Checked = True
                RadioButtonAttivi_4.Checked = True
                TextBoxCerca_0.Text = ""
                TextBoxCerca_1.Text = ""
                TextBoxCerca_2.Text = ""
                TextBoxCerca_3.Text = ""
                TextBoxCerca_4.Text = ""

                DataGridElenco_0.Visible = True
                DataGridElenco_1.Visible = True
                DataGridElenco_2.Visible = True
                DataGridElenco_3.Visible = True
                DataGridElenco_4.Visible = True

                ' The sixth tab's controls are touched only when the groups permission made that
                ' tab exist.
                If _esisteTabGruppi Then
                    RadioButtonAttivi_5.Checked = True
                    TextBoxCerca_5.Text = ""
                    DataGridElenco_5.Visible = True
                End If

                DataGridElenco_6.Visible = True
            End If

            'comportamento differente per il combo livello
            livello = ComboBoxLivello.SelectedIndex + 1
            ' SelectedIndex is zero-based, so no selection gives 0 and the first level gives 1.
            ' Levels 1 and 2 collapse the second panel and disable the split button. This comes
            ' after CambiaStato("read"), which had expanded and enabled them.
            If livello < 3 Then
                SplitContainer1.Panel2Collapsed = True
                SplitToolStripButton.Enabled = False
            End If

            ' personalizzazioni
            mnuStampe_ElencoGiudizi.Visible = VersioniCustom.CustPermesso("stampa_elencoGiudizi")
            mnuStampe_ElencoMansioni.Visible = VersioniCustom.CustPermesso("modulo_1")
            ' menu UTIL
            mnuUtil_Prestazioni.Visible = VersioniCustom.CustPermesso("modulo_1")
            mnuUtil_Elenchi.Visible = VersioniCustom.CustPermesso("modulo_1")
            mnuUtil_Allegati.Visible = VersioniCustom.CustPermesso("modulo_1")

            ' disabilito le stampe per gli utenti non autorizzati
            If FunzioniLoc.actUser.Tipo > TipoUtente.Amministratore_Light Then
                mnuStampe_DOSP.Enabled = False
                mnuStampe_UltimaVisita.Enabled = False
                mnuStampe_CartellaNew.Enabled = False
                mnuStampe_CartellaOld.Enabled = False
                ButtonStampePrint.Enabled = False
                ButtonStampeDelete.Enabled = False
            End If

        Catch ex As Exception

            ExceptionMessage(ex)

        Finally

            MainMenu.ProgressBar_Disattiva()

        End Try

    End Sub

    ''' <summary>
    ''' While in edit the reload is skipped, so input not yet saved is not replaced by the stored
    ''' record.
    ''' </summary>
    Private Sub Ditta_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        If _stato = "edit" Then
            ' se sono in modalita edit non aggiorno
            Exit Sub
        End If

        Call Aggiorna(True)

    End Sub

    Private Sub Ditta_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If _modificato Then
            ' Closing is cancelled only when there are pending changes and the user answers No to
            ' the localized discard prompt.
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then e.Cancel = True
        Else
            ' se non ci sono modifiche non cambio lo stato
        End If

    End Sub

    ''' <summary>
    ''' The arrays let other code reach each tab's controls by tab index: filters, search and
    ''' buttons cover 0 to 5, grids 0 to 6.
    ''' </summary>
    Private Sub Ditta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ColoraForm(Me)

            ' creo i riferimenti ai componenti del form
            _radioButtonAttivi(0) = RadioButtonAttivi_0
            _radioButtonAttivi(1) = RadioButtonAttivi_1
            _radioButtonAttivi(2) = RadioButtonAttivi_2
            _radioButtonAttivi(3) = RadioButtonAttivi_3
            _radioButtonAttivi(4) = RadioButtonAttivi_4
            _radioButtonAttivi(5) = RadioButtonAttivi_5

            _radioButtonRimossi(0) = RadioButtonRimossi_0
            _radioButtonRimossi(1) = RadioButtonRimossi_1
            _radioButtonRimossi(2) = RadioButtonRimossi_2
            _radioButtonRimossi(3) = RadioButtonRimossi_3
            _radioButtonRimossi(4) = RadioButtonRimossi_4
            _radioButtonRimossi(5) = RadioButtonRimossi_5

            _radioButtonTutti(0) = RadioButtonTutti_0
            _radioButtonTutti(1) = RadioButtonTutti_1
            _radioButtonTutti(2) = RadioButtonTutti_2
            _radioButtonTutti(3) = RadioButtonTutti_3
            _radioButtonTutti(4) = RadioButtonTutti_4
            _radioButtonTutti(5) = RadioButtonTutti_5

            _buttonCerca(0) = ButtonCerca_0
            _buttonCerca(1) = ButtonCerca_1
            _buttonCerca(2) = ButtonCerca_2
            _buttonCerca(3) = ButtonCerca_3
            _buttonCerca(4) = ButtonCerca_4
            _buttonCerca(5) = ButtonCerca_5

            _buttonAdd(0) = ButtonAdd_0
            _buttonAdd(1) = ButtonAdd_1
            _buttonAdd(2) = ButtonAdd_2
            _buttonAdd(3) = ButtonAdd_3
            _buttonAdd(4) = ButtonAdd_4
            _buttonAdd(5) = ButtonAdd_5

            _buttonApri(0) = ButtonApri_0
            _buttonApri(1) = ButtonApri_1
            _buttonApri(2) = ButtonApri_2
            _buttonApri(3) = ButtonApri_3
            _buttonApri(4) = ButtonApri_4
            _buttonApri(5) = ButtonApri_5

            _textBoxCerca(0) = TextBoxCerca_0
            _textBoxCerca(1) = TextBoxCerca_1
            _textBoxCerca(2) = TextBoxCerca_2
            _textBoxCerca(3) = TextBoxCerca_3
            _textBoxCerca(4) = TextBoxCerca_4
            _textBoxCerca(5) = TextBoxCerca_5

            _dataGridElenco(0) = DataGridElenco_0
            _dataGridElenco(1) = DataGridElenco_1
            _dataGridElenco(2) = DataGridElenco_2
            _dataGridElenco(3) = DataGridElenco_3
            _dataGridElenco(4) = DataGridElenco_4
            _dataGridElenco(5) = DataGridElenco_5
            _dataGridElenco(6) = DataGridElenco_6

            ' controllo se ci sono gruppi
            _esisteTabGruppi = VersioniCustom.CustPermesso("gruppiLav")
            ' Removing page 3 lowers TabPages.Count, which shortens the list-loading loop in
            ' Aggiorna by one.
            If Not _esisteTabGruppi Then TabControl1.TabPages.Remove(TabControl1.TabPages(3))

            ' The visits box shows if either permission is granted. Its period field, its label
            ' and the completeness check box need "prog_ditta" specifically.
            GroupBoxVisite.Visible = VersioniCustom.CustPermesso("prog_ditta") Or VersioniCustom.CustPermesso("scadenza_ditta")
            If GroupBoxVisite.Visible Then
                LabelVisite_Periodo.Visible = VersioniCustom.CustPermesso("prog_ditta")
                MaskedTextBoxVisitePeriodo.Visible = VersioniCustom.CustPermesso("prog_ditta")
                CheckBoxVisite_Complete.Visible = VersioniCustom.CustPermesso("prog_ditta")
            End If

            ' These add, search and text controls are hidden at load and nothing here shows them
            ' again.
            _buttonAdd(1).Visible = False
            _buttonCerca(3).Visible = False
            _textBoxCerca(3).Visible = False
            _buttonCerca(4).Visible = False
            _textBoxCerca(4).Visible = False

            ' Starting in read disables save/undo/reset and enables the menus before any record is
            ' shown.
            CambiaStato("read")

        Catch ex As Exception

            ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' The form is recoloured after every resize, presumably because ColoraForm depends on its
    ''' size.
    ''' </summary>
    Private Sub Ditta_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ColoraForm(Me)

    End Sub

    ''' <summary>
    ''' Binds the level list with Codice as the value and Descrizione as the shown text. Aggiorna
    ''' later reads SelectedIndex from this combo.
    ''' </summary>
    Private Sub RiempiComboLivello()

        Dim dTableLivello As New DataTable

        Try

            dTableLivello = FunzioniLoc.archivioDB.GetDataTable("ElencoLivelli", "", 0, #1/1/1900#)

            With ComboBoxLivello

                .DataSource = dTableLivello
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"

            End With

        Catch ex As Exception

            ExceptionMessage(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Lists the possible parents for the chosen level, sorted by RagSoc. With no level selected
    ''' the query gets "0"; a selected value 2 sends "2" to listaPossibiliPadri.
    ''' </summary>
    Private Sub RiempiComboPadre()

        Dim dTablePadre As New DataTable
        Dim dViewPadre As New DataView
        Dim livello As Integer

        Try

            If ComboBoxLivello.SelectedIndex = -1 Then
                livello = 0
            Else
                ' SelectedValue holds the Codice column because ValueMember is set in
                ' RiempiComboLivello.
                livello = CInt(ComboBoxLivello.SelectedValue)
            End If

            dTablePadre = FunzioniLoc.archivioDB.GetDataTable("listaPossibiliPadri", livello.ToString, 0, #1/1/1900#)

            ' Sorting is done on the table's DefaultView, and that view, not the raw table,
            ' becomes the combo's source.
            dViewPadre = dTablePadre.DefaultView
            dViewPadre.Sort = "RagSoc"

            With ComboBoxPadre

                .DataSource = dViewPadre
                .ValueMember = "Codice"
                .DisplayMember = "RagSoc"

            End With

        Catch ex As Exception

            ExceptionMessage(ex)

        End Try

    End Sub

    Private Sub CambiaStato(ByVal newStato As String)

        Try

            ' Calling "edit" while already in edit returns at once, and _modificato and the menus
            ' keep their values. "read" is always reapplied, so the remove/restore items follow
            ' the _recordAttivo value of the record loaded by Aggiorna.
            If _stato = newStato AndAlso newStato <> "read" Then
                Exit Sub
            Else
                _stato = newStato
            End If

            Select Case _stato
                Case "read"
                    ' Read also expands the second panel and enables the split button; Aggiorna
                    ' may collapse them again afterwards for low levels.
                    _modificato = False
                    SplitContainer1.Panel2Collapsed = False
                    AggiornaToolStripButton.Enabled = True
                    SplitToolStripButton.Enabled = True
                    SalvaToolStripButton.Enabled = False
                    AnnullaToolStripButton.Enabled = False
                    ResetToolStripButton.Enabled = False
                    mnuDocumento_Rimuovi.Enabled = _recordAttivo
                    mnuDocumento_Ripristina.Enabled = Not _recordAttivo
                    mnuUtil.Enabled = True
                    mnuStampe.Enabled = True
                    mnuControllo.Enabled = True
                Case "edit"
                    ' Entering edit marks the form modified before any field changes, so closing
                    ' from edit always asks for confirmation.
                    _modificato = True
                    SplitContainer1.Panel2Collapsed = True
                    AggiornaToolStripButton.Enabled = False
                    SplitToolStripButton.Enabled = False
                    SalvaToolStripButton.Enabled = True
                    AnnullaToolStripButton.Enabled = True
                    ResetToolStripButton.Enabled = True
                    mnuDocumento_Rimuovi.Enabled = False
                    mnuDocumento_Ripristina.Enabled = False
                    mnuUtil.Enabled = False
                    mnuStampe.Enabled = False
                    mnuControllo.Enabled = False
            End Select

            ' abilito/disabilito tutti i controlli al loro interno
            FunzioniGen.abilitaOggetti(SplitContainer1.Panel1, True, True)
            FunzioniGen.abilitaOggetti(SplitContainer1.Panel2, True, True)

            ' se voluto, disabilito il campo comune e l'ultimo livello lavorazione per i clienti che non lo gestiscono con l'accopiamento in cascata
            If FunzioniLoc.systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
                TextBoxS_Comune.Enabled = False
                TextBoxUL_Comune.Enabled = False
                TextBoxLavorazione.Enabled = False
            End If

        Catch ex As Exception

            ' Errors are reported through ExceptionMessage and not rethrown, so a failure here
            ' leaves _stato already set to the new value.
            ExceptionMessage(ex)

        End Try

    End Sub

End Class
