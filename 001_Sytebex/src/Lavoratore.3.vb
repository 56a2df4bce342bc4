' Keeps a worker's detail form in step with the database. Aggiorna reloads the record, fills each
' tab's list through its own query, and then applies the caption, font, filter and permission
' settings, advancing the main menu's progress bar as it goes. Load runs first and gathers the
' numbered per-tab controls into arrays indexed by tab, hiding the filter controls that some tabs
' lack. Activated then calls Aggiorna each time the form regains focus, unless a failed refresh
' has set _saltaAttivazione. CambiaStato opens the second split panel and enables the toolbar and
' menus, and Aggiorna runs it before its permission block so the restrictions are applied last.
Partial Public Class Lavoratore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-shot flag shared by two methods: Aggiorna's Catch sets it, and Lavoratore_Activated
    ''' reads it and clears it, so it lasts for exactly one activation.
    ''' </summary>
    Private _saltaAttivazione As Boolean = False

    ''' <summary>
    ''' With attivaForm False, the tab filters are also put back to their defaults;
    ''' Lavoratore_Activated passes True. Any exception stops the remaining steps, so a tab may keep
    ''' stale data while the rest of the form is not yet updated.
    ''' </summary>
    Public Sub Aggiorna(Optional ByVal attivaForm As Boolean = False)
        Try
            ' The bar is advanced three times before the tab loop, once per tab, and twice after
            ' it, so 15 tabs give 20 increments in all.
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            MainMenu.ProgressBar_Incrementa()

            ' LeggiLabel comes first because the caption it sets is what the name is appended to
            ' further down.
            LeggiLabel()

            MainMenu.ProgressBar_Incrementa()

            ' The same codiceLavoratore keys Carica, every per-tab query and the caption lookup,
            ' so all sections show one worker.
            Carica(codiceLavoratore)

            MainMenu.ProgressBar_Incrementa()

            ' K is both the tab index and the slot in _actElenco, so the Case order must match the
            ' tab order. A tab with an index above 14 matches no Case, and CaricaGriglia then runs
            ' on whatever that slot already holds.
            For K As Integer = 0 To TabControl1.TabPages.Count - 1
                Select Case K
                    Case 0
                        ' Every query takes the worker code as text and the same remaining
                        ' arguments. Only the query name tells the tabs apart.
                        _actElenco(K) = archivioDB.GetDataTable("ElencoAccertamentiLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 1
                        _actElenco(K) = archivioDB.GetDataTable("ElencoAllegatiLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 2
                        _actElenco(K) = archivioDB.GetDataTable("ElencoAnagraficaLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 3
                        _actElenco(K) = archivioDB.GetDataTable("ElencoAnamFamLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 4
                        _actElenco(K) = archivioDB.GetDataTable("ElencoAnamFisLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 5
                        _actElenco(K) = archivioDB.GetDataTable("ElencoAnamLavLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 6
                        _actElenco(K) = archivioDB.GetDataTable("ElencoAnamPatLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 7
                        _actElenco(K) = archivioDB.GetDataTable("ElencoEsamiLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 8
                        _actElenco(K) = archivioDB.GetDataTable("ElencoGiudiziLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 9
                        _actElenco(K) = archivioDB.GetDataTable("ElencoInfortuniLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 10
                        _actElenco(K) = archivioDB.GetDataTable("ElencoNoteLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 11
                        _actElenco(K) = archivioDB.GetDataTable("ElencoVaccinazioniLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 12
                        _actElenco(K) = archivioDB.GetDataTable("ElencoVisiteLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 13
                        _actElenco(K) = archivioDB.GetDataTable("ElencoStampeLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                    Case 14
                        _actElenco(K) = archivioDB.GetDataTable("ElencoDiarioAssistLavoratore", codiceLavoratore.ToString, 0, #1/1/1900#)
                End Select

                ' Binding right after each fetch lets grid K show its own table before the next
                ' query starts.
                CaricaGriglia(K)

                MainMenu.ProgressBar_Incrementa()

            Next K

            MainMenu.ProgressBar_Incrementa()

            ' CambiaStato enables mnuDocumento_Rimuovi or mnuDocumento_Ripristina from
            ' _recordAttivo. It must run before the permission block below, which can disable both
            ' again.
            CambiaStato()

            ' The Bold check avoids building a new Font on every activation. New Font(prototype,
            ' FontStyle.Bold) keeps the family and size but sets the style to Bold alone, which
            ' drops any italic or underline.
            If Not Label_SA_01.Font.Bold Then Label_SA_01.Font = New Font(Label_SA_01.Font, FontStyle.Bold)
            If Not Label_SA_02.Font.Bold Then Label_SA_02.Font = New Font(Label_SA_02.Font, FontStyle.Bold)
            If Not Label_SA_03.Font.Bold Then Label_SA_03.Font = New Font(Label_SA_03.Font, FontStyle.Bold)
            ' LeggiLabel has just reset the caption, so the name is added once.
            Text = Text & " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)

            MainMenu.ProgressBar_Incrementa()

            ' Index 13 is left out of the radio buttons and search boxes because Load hides them.
            ' Its grid is still made visible below.
            If Not attivaForm Then

                RadioButtonAttivi_0.Checked = True
                RadioButtonAttivi_1.Checked = True
                RadioButtonAttivi_2.Checked = True
                RadioButtonAttivi_3.Checked = True
                RadioButtonAttivi_4.Checked = True
                RadioButtonAttivi_5.Checked = True
                RadioButtonAttivi_6.Checked = True
                RadioButtonAttivi_7.Checked = True
                RadioButtonAttivi_8.Checked = True
                RadioButtonAttivi_9.Checked = True
                RadioButtonAttivi_10.Checked = True
                RadioButtonAttivi_11.Checked = True
                RadioButtonAttivi_12.Checked = True
                RadioButtonAttivi_14.Checked = True

                ' Clearing the text only empties the boxes. The lists just loaded come from the
                ' queries above, not from these boxes.
                TextBoxCerca_0.Text = ""
                TextBoxCerca_1.Text = ""
                TextBoxCerca_2.Text = ""
                TextBoxCerca_3.Text = ""
                TextBoxCerca_4.Text = ""
                TextBoxCerca_5.Text = ""
                TextBoxCerca_6.Text = ""
                TextBoxCerca_7.Text = ""
                TextBoxCerca_8.Text = ""
                TextBoxCerca_9.Text = ""
                TextBoxCerca_10.Text = ""
                TextBoxCerca_11.Text = ""
                TextBoxCerca_12.Text = ""
                TextBoxCerca_14.Text = ""

                ' All fifteen grids, tab 13 included, are shown again on this path whatever hid
                ' them before.
                DataGridElenco_0.Visible = True
                DataGridElenco_1.Visible = True
                DataGridElenco_2.Visible = True
                DataGridElenco_3.Visible = True
                DataGridElenco_4.Visible = True
                DataGridElenco_5.Visible = True
                DataGridElenco_6.Visible = True
                DataGridElenco_7.Visible = True
                DataGridElenco_8.Visible = True
                DataGridElenco_9.Visible = True
                DataGridElenco_10.Visible = True
                DataGridElenco_11.Visible = True
                DataGridElenco_12.Visible = True
                DataGridElenco_13.Visible = True
                DataGridElenco_14.Visible = True
            End If

            ' These three menu entries depend on the same permission key, which is checked again
            ' on every refresh.
            mnuUtil_Prestazioni.Visible = VersioniCustom.CustPermesso("modulo_1")
            mnuUtil_Elenchi.Visible = VersioniCustom.CustPermesso("modulo_1")
            mnuUtil_Allegati.Visible = VersioniCustom.CustPermesso("modulo_1")

            ' Users whose Tipo is greater than Amministratore_Light lose document removal and
            ' restore, the listed prints, and the add and open buttons on several tabs. These
            ' assignments override what CambiaStato has just enabled.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                mnuDocumento_Rimuovi.Enabled = False
                mnuDocumento_Ripristina.Enabled = False
                mnuStampe_DOSP.Enabled = False
                mnuStampe_UltimaVisita.Enabled = False
                mnuStampe_CartellaNew.Enabled = False
                mnuStampe_CartellaOld.Enabled = False

                ButtonAdd_3.Enabled = False
                ButtonAdd_4.Enabled = False
                ButtonAdd_6.Enabled = False
                ButtonAdd_7.Enabled = False
                ButtonAdd_8.Enabled = False
                ButtonAdd_9.Enabled = False
                ButtonAdd_10.Enabled = False
                ButtonAdd_11.Enabled = False
                ButtonAdd_12.Enabled = False
                ButtonAdd_14.Enabled = False

                ButtonApri_3.Enabled = False
                ButtonApri_4.Enabled = False
                ButtonApri_6.Enabled = False
                ButtonApri_7.Enabled = False
                ButtonApri_8.Enabled = False
                ButtonApri_9.Enabled = False
                ButtonApri_10.Enabled = False
                ButtonApri_11.Enabled = False
                ButtonApri_12.Enabled = False
                ButtonApri_14.Enabled = False

                ButtonPrint_7.Enabled = False
                ButtonPrint_11.Enabled = False
                ButtonPrint_12.Enabled = False
                ButtonPrint_13.Enabled = False
                ButtonPrint_14.Enabled = False

                ButtonStampeDelete.Enabled = False

                ' These pictures and labels are hidden rather than disabled. Label_SA_01 is hidden
                ' here, while Label_SA_02 and Label_SA_03, bolded above, stay visible.
                PictureBox_SA_01.Visible = False
                PictureBox_SD_01.Visible = False
                PictureBox_SD_02.Visible = False
                PictureBox_SD_03.Visible = False
                PictureBox_SD_04.Visible = False

                PictureBox_SN_01.Visible = False
                PictureBox_SN_02.Visible = False
                PictureBox_SN_03.Visible = False
                PictureBox_SN_04.Visible = False
                PictureBox_SN_05.Visible = False
                PictureBox_SN_06.Visible = False
                PictureBox_SN_07.Visible = False
                PictureBox_SN_08.Visible = False
                PictureBox_SN_09.Visible = False
                PictureBox_SN_10.Visible = False
                PictureBox_SN_11.Visible = False
                PictureBox_SN_13.Visible = False
                PictureBox_SN_14.Visible = False
                PictureBox_SN_15.Visible = False
                PictureBox_SN_16.Visible = False

                Label_SA_01.Visible = False
                Label_SD_01.Visible = False
                Label_SD_02.Visible = False
                Label_SD_03.Visible = False
                Label_SD_04.Visible = False

                Label_SN_01.Visible = False
                Label_SN_02.Visible = False
                Label_SN_03.Visible = False
                Label_SN_04.Visible = False
                Label_SN_05.Visible = False
                Label_SN_06.Visible = False
                Label_SN_07.Visible = False
                Label_SN_08.Visible = False
                Label_SN_09.Visible = False
                Label_SN_10.Visible = False
                Label_SN_11.Visible = False
                Label_SN_13.Visible = False
                Label_SN_14.Visible = False
                Label_SN_15.Visible = False
                Label_SN_16.Visible = False

            ElseIf actUser.Tipo > TipoUtente.Amministratore Then
                ' This branch is reached only when Tipo is greater than Amministratore but not
                ' greater than Amministratore_Light, and it removes only the add button of tab 8.
                ButtonAdd_8.Enabled = False
            End If

        Catch ex As Exception
            ' The flag makes the next activation skip Aggiorna, so the failed queries are not
            ' re-run straight away. The activation after that refreshes as usual.
            _saltaAttivazione = True
            ExceptionMessage(ex)
        Finally
            ' Runs on success and on failure, so the progress bar is always closed.
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    ''' <summary>
    ''' Activated fires every time the form regains focus. Each return to the window therefore
    ''' re-runs all per-tab queries, keeping the user's filters, except the one return that follows
    ''' a failed refresh.
    ''' </summary>
    Private Sub Lavoratore_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The skip is consumed here, so only one activation is skipped.
        If _saltaAttivazione Then
            _saltaAttivazione = False
        Else
            ' True preserves the radio choices, search text and grid visibility. The permission
            ' block and CambiaStato still run on every activation.
            Aggiorna(True)
        End If
    End Sub

    ''' <summary>
    ''' Load fires before the form's first Activated, so the control arrays are filled before
    ''' Aggiorna first runs.
    ''' </summary>
    Private Sub Lavoratore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ColoraForm(Me)
            ' Both controls share the permission key, so they are shown or hidden together.
            LabelGruppo.Visible = VersioniCustom.CustPermesso("gruppiLav")
            TextBoxGruppo.Visible = VersioniCustom.CustPermesso("gruppiLav")

            ' Each array maps tab index 0 to 14 to that tab's numbered control, so per-tab code
            ' can reach a control by index instead of by name. Each array must therefore have an
            ' upper bound of at least 14.
            _radioButtonAttivi(0) = Me.RadioButtonAttivi_0
            _radioButtonAttivi(1) = Me.RadioButtonAttivi_1
            _radioButtonAttivi(2) = Me.RadioButtonAttivi_2
            _radioButtonAttivi(3) = Me.RadioButtonAttivi_3
            _radioButtonAttivi(4) = Me.RadioButtonAttivi_4
            _radioButtonAttivi(5) = Me.RadioButtonAttivi_5
            _radioButtonAttivi(6) = Me.RadioButtonAttivi_6
            _radioButtonAttivi(7) = Me.RadioButtonAttivi_7
            _radioButtonAttivi(8) = Me.RadioButtonAttivi_8
            _radioButtonAttivi(9) = Me.RadioButtonAttivi_9
            _radioButtonAttivi(10) = Me.RadioButtonAttivi_10
            _radioButtonAttivi(11) = Me.RadioButtonAttivi_11
            _radioButtonAttivi(12) = Me.RadioButtonAttivi_12
            _radioButtonAttivi(13) = Me.RadioButtonAttivi_13
            _radioButtonAttivi(14) = Me.RadioButtonAttivi_14

            _radioButtonRimossi(0) = Me.RadioButtonRimossi_0
            _radioButtonRimossi(1) = Me.RadioButtonRimossi_1
            _radioButtonRimossi(2) = Me.RadioButtonRimossi_2
            _radioButtonRimossi(3) = Me.RadioButtonRimossi_3
            _radioButtonRimossi(4) = Me.RadioButtonRimossi_4
            _radioButtonRimossi(5) = Me.RadioButtonRimossi_5
            _radioButtonRimossi(6) = Me.RadioButtonRimossi_6
            _radioButtonRimossi(7) = Me.RadioButtonRimossi_7
            _radioButtonRimossi(8) = Me.RadioButtonRimossi_8
            _radioButtonRimossi(9) = Me.RadioButtonRimossi_9
            _radioButtonRimossi(10) = Me.RadioButtonRimossi_10
            _radioButtonRimossi(11) = Me.RadioButtonRimossi_11
            _radioButtonRimossi(12) = Me.RadioButtonRimossi_12
            _radioButtonRimossi(13) = Me.RadioButtonRimossi_13
            _radioButtonRimossi(14) = Me.RadioButtonRimossi_14

            _radioButtonTutti(0) = Me.RadioButtonTutti_0
            _radioButtonTutti(1) = Me.RadioButtonTutti_1
            _radioButtonTutti(2) = Me.RadioButtonTutti_2
            _radioButtonTutti(3) = Me.RadioButtonTutti_3
            _radioButtonTutti(4) = Me.RadioButtonTutti_4
            _radioButtonTutti(5) = Me.RadioButtonTutti_5
            _radioButtonTutti(6) = Me.RadioButtonTutti_6
            _radioButtonTutti(7) = Me.RadioButtonTutti_7
            _radioButtonTutti(8) = Me.RadioButtonTutti_8
            _radioButtonTutti(9) = Me.RadioButtonTutti_9
            _radioButtonTutti(10) = Me.RadioButtonTutti_10
            _radioButtonTutti(11) = Me.RadioButtonTutti_11
            _radioButtonTutti(12) = Me.RadioButtonTutti_12
            _radioButtonTutti(13) = Me.RadioButtonTutti_13
            _radioButtonTutti(14) = Me.RadioButtonTutti_14

            _buttonCerca(0) = Me.ButtonCerca_0
            _buttonCerca(1) = Me.ButtonCerca_1
            _buttonCerca(2) = Me.ButtonCerca_2
            _buttonCerca(3) = Me.ButtonCerca_3
            _buttonCerca(4) = Me.ButtonCerca_4
            _buttonCerca(5) = Me.ButtonCerca_5
            _buttonCerca(6) = Me.ButtonCerca_6
            _buttonCerca(7) = Me.ButtonCerca_7
            _buttonCerca(8) = Me.ButtonCerca_8
            _buttonCerca(9) = Me.ButtonCerca_9
            _buttonCerca(10) = Me.ButtonCerca_10
            _buttonCerca(11) = Me.ButtonCerca_11
            _buttonCerca(12) = Me.ButtonCerca_12
            _buttonCerca(13) = Me.ButtonCerca_13
            _buttonCerca(14) = Me.ButtonCerca_14

            _buttonAdd(0) = Me.ButtonAdd_0
            _buttonAdd(1) = Me.ButtonAdd_1
            _buttonAdd(2) = Me.ButtonAdd_2
            _buttonAdd(3) = Me.ButtonAdd_3
            _buttonAdd(4) = Me.ButtonAdd_4
            _buttonAdd(5) = Me.ButtonAdd_5
            _buttonAdd(6) = Me.ButtonAdd_6
            _buttonAdd(7) = Me.ButtonAdd_7
            _buttonAdd(8) = Me.ButtonAdd_8
            _buttonAdd(9) = Me.ButtonAdd_9
            _buttonAdd(10) = Me.ButtonAdd_10
            _buttonAdd(11) = Me.ButtonAdd_11
            _buttonAdd(12) = Me.ButtonAdd_12
            _buttonAdd(13) = Me.ButtonAdd_13
            _buttonAdd(14) = Me.ButtonAdd_14

            _buttonApri(0) = Me.ButtonApri_0
            _buttonApri(1) = Me.ButtonApri_1
            _buttonApri(2) = Me.ButtonApri_2
            _buttonApri(3) = Me.ButtonApri_3
            _buttonApri(4) = Me.ButtonApri_4
            _buttonApri(5) = Me.ButtonApri_5
            _buttonApri(6) = Me.ButtonApri_6
            _buttonApri(7) = Me.ButtonApri_7
            _buttonApri(8) = Me.ButtonApri_8
            _buttonApri(9) = Me.ButtonApri_9
            _buttonApri(10) = Me.ButtonApri_10
            _buttonApri(11) = Me.ButtonApri_11
            _buttonApri(12) = Me.ButtonApri_12
            _buttonApri(13) = Me.ButtonApri_13
            _buttonApri(14) = Me.ButtonApri_14

            _textBoxCerca(0) = Me.TextBoxCerca_0
            _textBoxCerca(1) = Me.TextBoxCerca_1
            _textBoxCerca(2) = Me.TextBoxCerca_2
            _textBoxCerca(3) = Me.TextBoxCerca_3
            _textBoxCerca(4) = Me.TextBoxCerca_4
            _textBoxCerca(5) = Me.TextBoxCerca_5
            _textBoxCerca(6) = Me.TextBoxCerca_6
            _textBoxCerca(7) = Me.TextBoxCerca_7
            _textBoxCerca(8) = Me.TextBoxCerca_8
            _textBoxCerca(9) = Me.TextBoxCerca_9
            _textBoxCerca(10) = Me.TextBoxCerca_10
            _textBoxCerca(11) = Me.TextBoxCerca_11
            _textBoxCerca(12) = Me.TextBoxCerca_12
            _textBoxCerca(13) = Me.TextBoxCerca_13
            _textBoxCerca(14) = Me.TextBoxCerca_14

            _dataGridElenco(0) = Me.DataGridElenco_0
            _dataGridElenco(1) = Me.DataGridElenco_1
            _dataGridElenco(2) = Me.DataGridElenco_2
            _dataGridElenco(3) = Me.DataGridElenco_3
            _dataGridElenco(4) = Me.DataGridElenco_4
            _dataGridElenco(5) = Me.DataGridElenco_5
            _dataGridElenco(6) = Me.DataGridElenco_6
            _dataGridElenco(7) = Me.DataGridElenco_7
            _dataGridElenco(8) = Me.DataGridElenco_8
            _dataGridElenco(9) = Me.DataGridElenco_9
            _dataGridElenco(10) = Me.DataGridElenco_10
            _dataGridElenco(11) = Me.DataGridElenco_11
            _dataGridElenco(12) = Me.DataGridElenco_12
            _dataGridElenco(13) = Me.DataGridElenco_13
            _dataGridElenco(14) = Me.DataGridElenco_14

            ' Tabs 2, 3, 4, 8 and 10 keep their state filters but have no search box or search
            ' button.
            _buttonCerca(2).Visible = False
            _textBoxCerca(2).Visible = False
            _buttonCerca(3).Visible = False
            _textBoxCerca(3).Visible = False
            _buttonCerca(4).Visible = False
            _textBoxCerca(4).Visible = False
            _buttonCerca(8).Visible = False
            _textBoxCerca(8).Visible = False
            _buttonCerca(10).Visible = False
            _textBoxCerca(10).Visible = False

            ' Tab 13 hides all of its list controls: the state filter, add, open and search. Only
            ' its grid remains.
            _radioButtonAttivi(13).Visible = False
            _radioButtonRimossi(13).Visible = False
            _radioButtonTutti(13).Visible = False
            _buttonAdd(13).Visible = False
            _buttonApri(13).Visible = False
            _buttonCerca(13).Visible = False
            _textBoxCerca(13).Visible = False

            ' Tab 14 keeps its filters and its add and open buttons, but has no search.
            _buttonCerca(14).Visible = False
            _textBoxCerca(14).Visible = False

        Catch ex As Exception
            ' A failure here leaves later assignments undone, so some array slots may stay empty.
            ExceptionMessage(ex)
        End Try

    End Sub

    Private Sub Lavoratore_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' ColoraForm runs again on every size change, so whatever it applies is re-evaluated for
        ' the new size, and often during a drag.
        ColoraForm(Me)

    End Sub

    ''' <summary>
    ''' Puts the form into its browse state. Aggiorna calls it after the tabs are loaded.
    ''' </summary>
    Private Sub CambiaStato()

        Try
            ' Expanding the second panel ensures it shows even if the splitter button had
            ' collapsed it earlier.
            SplitContainer1.Panel2Collapsed = False

            AggiornaToolStripButton.Enabled = True
            SplitToolStripButton.Enabled = True

            ' Exactly one of Rimuovi and Ripristina is enabled, depending on whether the loaded
            ' record is active. The value of _recordAttivo is read as it stands at the time of the
            ' call.
            mnuDocumento_Rimuovi.Enabled = _recordAttivo
            mnuDocumento_Ripristina.Enabled = Not _recordAttivo

            mnuStampe.Enabled = True
            mnuUtil.Enabled = True
            mnuControllo.Enabled = True

            ' Both split panels go through the same abilitaOggetti call with the same flags, so
            ' the two halves of the form end up in matching states.
            abilitaOggetti(SplitContainer1.Panel1, False, True)
            abilitaOggetti(SplitContainer1.Panel2, False, True)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

End Class
