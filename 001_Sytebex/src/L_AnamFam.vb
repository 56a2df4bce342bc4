Option Strict On
Option Explicit On

''' <summary>
''' The record card for a worker's family history. Set codice to open a record, or leave it 0
''' with codiceModello or codiceLavoratore set to create one. Same shell as L_Allegato.
''' </summary>
Public Class L_AnamFam
    ''' <summary>
    ''' Parametro in lettura scrittura: contiene il codice univoco che identifica il record da associare
    ''' </summary>
    Public codice As Int32 = 0
    ''' <summary>
    ''' Parametro in lettura/scrittura: contiene il codice lavoratore al quale è associato il record
    ''' </summary>
    Public codiceLavoratore As Int32 = 0
    ''' <summary>
    ''' Parametro in scrittura: utilizzato per creare un nuovo documento come copia di uno già esistente
    ''' </summary>
    Public codiceModello As Int32 = 0
    ''' <summary>
    ''' Code of the record that a "Modifica" is replacing. It is non-zero only between
    ''' mnuDocumento_Modifica_Click and the next successful save, which deactivates that record
    ''' after its own insert and resets this to 0.
    ''' </summary>
    Private _codiceDaSostituire As Int32 = 0
    ''' <summary>
    ''' Neighbouring record codes of the same worker, filled by CalcolaCodiciAdiacenti only in the
    ''' read-only branch. Aggiorna clears both to 0 first, and 0 makes the browse buttons beep.
    ''' </summary>
    Private _codPrev As Int32 = 0, _codNext As Int32 = 0
    ''' <summary>
    ''' Holds "readOnly" or "edit". Only CambiaStato writes it, and any other string counts as edit.
    ''' </summary>
    Private _stato As String = ""
    ''' <summary>
    ''' True only while a new record is being composed. This form has no mandatory-label colouring,
    ''' so Aggiorna is the only place that sets it.
    ''' </summary>
    Private _editabile As Boolean = False
    ''' <summary>
    ''' Set to True by CambiaStato("edit") and to False by CambiaStato("readOnly"). FormClosing,
    ''' Annulla and SalvaEsci read it.
    ''' </summary>
    Private _modificato As Boolean = False
    ''' <summary>
    ''' Mirrors the record's attivo flag ("S" gives True). A blank record starts True, and a copy
    ''' inherits the flag from its template through Carica. The save writes it back as "S" or "N".
    ''' </summary>
    Private _recordAttivo As Boolean = False

    ''' <summary>
    ''' Reloads the form from the public codes, as L_Allegato.Aggiorna does.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            ' The lists are refilled on every Aggiorna before Carica or Reset set the combo texts.
            ' An exception inside leaves Aggiorna before the record is loaded, though the progress
            ' bar is still released in Finally.
            CaricaListe()
            _codPrev = 0
            _codNext = 0
            If Me.codice = 0 Then
                _editabile = True
                'Documento Nuovo
                If Me.codiceModello <> 0 Then
                    ' Carica also takes the template's worker code and attivo flag, so the copy
                    ' belongs to the same worker as its template.
                    Carica(Me.codiceModello)
                Else
                    _recordAttivo = True
                    Reset()
                End If
                CambiaStato("edit")
            Else
                _editabile = False
                ' Carica must come before CalcolaCodiciAdiacenti, because it sets codiceLavoratore
                ' from the loaded record and the neighbours are searched within that worker.
                Carica(Me.codice)
                'cerca eventuali codici adiacenti (prev. e succ)
                CalcolaCodiciAdiacenti("L_AnamFam", codiceLavoratore, codice, _codPrev, _codNext)
                CambiaStato("readOnly")
            End If
            ' LeggiLabel rewrites Me.Text from scratch, so the suffixes appended below do not pile
            ' up across refreshes.
            LeggiLabel()
            Me.Text &= " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            If Not _recordAttivo Then
                Me.Text &= " - " & systemDB.VociLingua(9999, "RIMOSSO")
            End If
            ' This runs after CambiaStato and overrides it, so users above Amministratore_Light
            ' never get Rimuovi or Ripristina.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                mnuDocumento_Rimuovi.Enabled = False
                mnuDocumento_Ripristina.Enabled = False
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    Private Sub L_AnamFam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a No answer cancels the close. A read-only form has _modificato False and closes
        ' without asking.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub L_AnamFam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)
            Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_AnamFam_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            ' Example: "readOnly" gives lettura = True, which enables browsing and the menu and
            ' disables Salva, SalvaEsci, Annulla and Reset. "edit" gives the opposite.
            Dim lettura As Boolean = (_stato = "readOnly")
            ' In readOnly the record can be browsed, copied, changed or removed; in edit only
            ' saved or cancelled. Entering edit counts as a change, so closing always asks.
            _modificato = Not lettura
            AggiornaToolStripButton.Enabled = lettura
            PrecedenteToolStripButton.Enabled = lettura
            SuccessivoToolStripButton.Enabled = lettura
            SalvaToolStripButton.Enabled = Not lettura
            SalvaEsciToolStripButton.Enabled = Not lettura
            AnnullaToolStripButton.Enabled = Not lettura
            ResetToolStripButton.Enabled = Not lettura
            mnuDocumento_Nuovo.Enabled = lettura
            mnuDocumento_Modifica.Enabled = lettura
            mnuDocumento_ApriLavoratore.Enabled = lettura
            ' At most one of Rimuovi and Ripristina is enabled, chosen by the attivo flag, and
            ' neither is enabled in edit.
            mnuDocumento_Rimuovi.Enabled = lettura And _recordAttivo
            mnuDocumento_Ripristina.Enabled = lettura And Not _recordAttivo
            mnuControllo.Enabled = lettura
            abilitaOggetti(Panel1, Not lettura, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LeggiLabel()
        Try
            Me.Text = systemDB.VociLingua(9999, "Anamnesi familiare")
            mnuDocumento.Text = systemDB.VociLingua(5581, mnuDocumento.Text)
            mnuDocumento_Nuovo.Text = systemDB.VociLingua(3054, mnuDocumento_Nuovo.Text)
            mnuDocumento_Modifica.Text = systemDB.VociLingua(1070, mnuDocumento_Modifica.Text)
            mnuDocumento_ApriLavoratore.Text = systemDB.VociLingua(9999, mnuDocumento_ApriLavoratore.Text)
            mnuDocumento_Rimuovi.Text = systemDB.VociLingua(1045, mnuDocumento_Rimuovi.Text)
            mnuDocumento_Ripristina.Text = systemDB.VociLingua(1046, mnuDocumento_Ripristina.Text)
            mnuDocumento_Esci.Text = systemDB.VociLingua(3634, mnuDocumento_Esci.Text)
            mnuControllo.Text = systemDB.VociLingua(3071, mnuControllo.Text)
            AggiornaToolStripButton.Text = systemDB.VociLingua(5563, AggiornaToolStripButton.Text)
            PrecedenteToolStripButton.Text = systemDB.VociLingua(9999, PrecedenteToolStripButton.Text)
            SuccessivoToolStripButton.Text = systemDB.VociLingua(9999, SuccessivoToolStripButton.Text)
            SalvaToolStripButton.Text = systemDB.VociLingua(3014, SalvaToolStripButton.Text)
            SalvaEsciToolStripButton.Text = systemDB.VociLingua(9999, SalvaEsciToolStripButton.Text)
            AnnullaToolStripButton.Text = systemDB.VociLingua(2031, AnnullaToolStripButton.Text)
            ResetToolStripButton.Text = systemDB.VociLingua(3684, ResetToolStripButton.Text)
            CheckBoxEredopatie.Text = systemDB.VociLingua(9999, CheckBoxEredopatie.Text)
            LabelPatologia1.Text = systemDB.VociLingua(9999, LabelPatologia1.Text)
            LabelPatologia2.Text = systemDB.VociLingua(9999, LabelPatologia2.Text)
            LabelEtaDecesso.Text = systemDB.VociLingua(9999, LabelEtaDecesso.Text)
            LabelCausaDecesso.Text = systemDB.VociLingua(9999, LabelCausaDecesso.Text)
            LabelPadre.Text = systemDB.VociLingua(4239, LabelPadre.Text)
            LabelMadre.Text = systemDB.VociLingua(4240, LabelMadre.Text)
            LabelCollaterali.Text = systemDB.VociLingua(9999, LabelCollaterali.Text)
            LabelCommenti.Text = systemDB.VociLingua(3216, LabelCommenti.Text)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

#Region "*** Procedure per la gestione della Toolbar"
    Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Me.Aggiorna()
    End Sub

    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        ' The record is built from the screen on every save, never from the one that Carica read.
        Dim rec As New Record_Lav_AnamFam
        Dim ret As Int32
        Try
            ' Both helpers work on Panel1 before any control is read, so the checks below see the
            ' text as these calls leave it.
            eliminaSpazi(Panel1)
            troncaTesti(Panel1)
            ' rec.Reset(True) gives every field its default. Each If below overwrites a field only
            ' when its control has a value, so an empty control leaves that default.
            rec.Reset(True)
            rec.codice = Me.codice
            rec.codLav = Me.codiceLavoratore
            ' Only "S" is ever written here; an unchecked box leaves eredopatie at its default.
            If CheckBoxEredopatie.Checked Then rec.eredopatie = "S"
            ' The combo Text is used rather than the selected item, so a disease typed by hand and
            ' absent from the list is saved as well.
            If ComboBoxPadre_Patologia1.Text <> "" Then rec.padre_patologia1 = ComboBoxPadre_Patologia1.Text
            If ComboBoxPadre_Patologia2.Text <> "" Then rec.padre_patologia2 = ComboBoxPadre_Patologia2.Text
            If ComboBoxPadre_CausaDecesso.Text <> "" Then rec.padre_causaDecesso = ComboBoxPadre_CausaDecesso.Text
            If ComboBoxMadre_Patologia1.Text <> "" Then rec.madre_patologia1 = ComboBoxMadre_Patologia1.Text
            If ComboBoxMadre_Patologia2.Text <> "" Then rec.madre_patologia2 = ComboBoxMadre_Patologia2.Text
            If ComboBoxMadre_CausaDecesso.Text <> "" Then rec.madre_causaDecesso = ComboBoxMadre_CausaDecesso.Text
            If ComboBoxCollaterale1_Patologia1.Text <> "" Then rec.collaterale1_patologia1 = ComboBoxCollaterale1_Patologia1.Text
            If ComboBoxCollaterale1_Patologia2.Text <> "" Then rec.collaterale1_patologia2 = ComboBoxCollaterale1_Patologia2.Text
            If ComboBoxCollaterale2_Patologia1.Text <> "" Then rec.collaterale2_patologia1 = ComboBoxCollaterale2_Patologia1.Text
            If ComboBoxCollaterale2_Patologia2.Text <> "" Then rec.collaterale2_patologia2 = ComboBoxCollaterale2_Patologia2.Text
            If ComboBoxCollaterale3_Patologia1.Text <> "" Then rec.collaterale3_patologia1 = ComboBoxCollaterale3_Patologia1.Text
            If ComboBoxCollaterale3_Patologia2.Text <> "" Then rec.collaterale3_patologia2 = ComboBoxCollaterale3_Patologia2.Text
            If ComboBoxCollaterale4_Patologia1.Text <> "" Then rec.collaterale4_patologia1 = ComboBoxCollaterale4_Patologia1.Text
            If ComboBoxCollaterale4_Patologia2.Text <> "" Then rec.collaterale4_patologia2 = ComboBoxCollaterale4_Patologia2.Text
            ' Example: "45" gives 45, while empty or non-numeric text keeps the default. "12.5"
            ' passes IsNumeric and CInt rounds it to even, giving 12. A value too large for Int32
            ' makes CInt throw, the Catch shows it, and nothing is saved.
            If IsNumeric(TextBoxPadre_EtaDecesso.Text) Then rec.padre_etaDecesso = CInt(TextBoxPadre_EtaDecesso.Text)
            If IsNumeric(TextBoxMadre_EtaDecesso.Text) Then rec.madre_etaDecesso = CInt(TextBoxMadre_EtaDecesso.Text)
            If TextBoxCollaterale1.Text <> "" Then rec.collaterale1 = TextBoxCollaterale1.Text
            If TextBoxCollaterale2.Text <> "" Then rec.collaterale2 = TextBoxCollaterale2.Text
            If TextBoxCollaterale3.Text <> "" Then rec.collaterale3 = TextBoxCollaterale3.Text
            If TextBoxCollaterale4.Text <> "" Then rec.collaterale4 = TextBoxCollaterale4.Text
            If TextBoxCommenti.Text <> "" Then rec.commenti = TextBoxCommenti.Text
            If _recordAttivo Then rec.attivo = "S" Else rec.attivo = "N"
            rec.mod_data = Now.Date
            rec.mod_user = actUser.CF
            ' When DatiValidi(True) returns False nothing is written, and the form stays in edit.
            If rec.DatiValidi(True) Then
                ' Worker records are never updated in place: a save always inserts.
                If Me.codice = 0 Then ret = archivioDB.Table_LavAnamFam_Insert(rec, True)
                ' Save is enabled only in edit, which Aggiorna enters only with codice = 0, so the
                ' insert is the path taken. A result of 0 or less keeps the form in edit with
                ' _modificato True.
                If ret <= 0 Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If
                ' codiceModello is cleared as well, so Aggiorna reloads the saved record read-only
                ' instead of the template.
                Me.codice = ret
                Me.codiceModello = 0
                ' "Modifica": the replaced record is switched off only after the insert succeeded.
                If _codiceDaSostituire <> 0 Then
                    archivioDB.Ri_Dis_Attiva("L_AnamFam", _codiceDaSostituire, "N", True)
                    _codiceDaSostituire = 0
                End If
                ' Entering readOnly sets _modificato to False, which is how SalvaEsci knows the
                ' save went through.
                Me.Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        If _modificato Then
            ' On Yes, Aggiorna reloads from the unchanged codes. With codice still 0 it returns to
            ' the template or the blank form, still in edit.
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Me.Aggiorna()
            End If
        End If
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Clears every field even while editing a copy. codiceModello and _recordAttivo stay as
        ' they were.
        Reset()
    End Sub

    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        ' A code of 0 means no neighbour was found, and the button beeps instead.
        If _codPrev > 0 Then
            ApriScheda("L_AnamFam", _codPrev, 0, 0, "")
            ' The read-only form has _modificato False, so closing after opening the neighbour
            ' does not ask.
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        If _codNext > 0 Then
            ApriScheda("L_AnamFam", _codNext, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        SalvaToolStripButton_Click(sender, e)
        ' Closes only when the save reached Aggiorna and switched to readOnly. Any failure keeps
        ' _modificato True and the form open.
        If Not _modificato Then Me.Close()
    End Sub
#End Region

#Region "*** Procedure per la gestione del Menù"
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' The current record becomes the template of the new one and stays active.
        Me.codiceModello = Me.codice
        ' A zero codice sends Aggiorna to the new-record branch, where Carica loads codiceModello.
        Me.codice = 0
        Me.Aggiorna()
    End Sub

    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        ' A new version: copied into a new record, and this one is deactivated on save.
        Me.codiceModello = Me.codice
        _codiceDaSostituire = Me.codice
        Me.codice = 0
        Me.Aggiorna()
    End Sub

    Private Sub mnuDocumento_Rimuovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Rimuovi.Click
        CambiaAttivo("N")
    End Sub

    Private Sub mnuDocumento_Ripristina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Ripristina.Click
        CambiaAttivo("S")
    End Sub

    Private Sub CambiaAttivo(ByVal newStato As String)
        Try
            ' The same user check that disables the menu items in Aggiorna is repeated here before
            ' anything is written.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            ' Only a positive result reloads the form, refreshing the title, the removed mark and
            ' the menu items.
            If archivioDB.Ri_Dis_Attiva("L_AnamFam", Me.codice, newStato, True) > 0 Then Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub

    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        ' With codiceLavoratore at 0 nothing opens.
        If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
    End Sub

    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        archivioDB.ShowControlloInfo("L_AnamFam", Me.codice)
    End Sub
#End Region

    ''' <summary>
    ''' Età decesso: only digits are typed, as in L_EsameZoom.
    ''' </summary>
    Private Sub TextBoxEtaDecesso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxPadre_EtaDecesso.KeyPress, TextBoxMadre_EtaDecesso.KeyPress
        Try
            ' One handler serves both age boxes. Whatever character the helper returns replaces
            ' the typed key before the box receives it.
            e.KeyChar = CChar(FunzioniGen.forzaInputNumerico(e, False))
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub Reset()
        ' Only the texts and the check box are cleared; the combo lists that CaricaListe filled
        ' stay in place.
        CheckBoxEredopatie.Checked = False
        ComboBoxPadre_Patologia1.Text = ""
        ComboBoxPadre_Patologia2.Text = ""
        ComboBoxPadre_CausaDecesso.Text = ""
        ComboBoxMadre_Patologia1.Text = ""
        ComboBoxMadre_Patologia2.Text = ""
        ComboBoxMadre_CausaDecesso.Text = ""
        ComboBoxCollaterale1_Patologia1.Text = ""
        ComboBoxCollaterale1_Patologia2.Text = ""
        ComboBoxCollaterale2_Patologia1.Text = ""
        ComboBoxCollaterale2_Patologia2.Text = ""
        ComboBoxCollaterale3_Patologia1.Text = ""
        ComboBoxCollaterale3_Patologia2.Text = ""
        ComboBoxCollaterale4_Patologia1.Text = ""
        ComboBoxCollaterale4_Patologia2.Text = ""
        TextBoxPadre_EtaDecesso.Text = ""
        TextBoxMadre_EtaDecesso.Text = ""
        TextBoxCollaterale1.Text = ""
        TextBoxCollaterale2.Text = ""
        TextBoxCollaterale3.Text = ""
        TextBoxCollaterale4.Text = ""
        TextBoxCommenti.Text = ""
    End Sub

    Private Sub Carica(ByVal codice As Int32)
        Dim rec As Record_Lav_AnamFam
        Try
            ' The parameter hides the codice field, so this reads the code passed in (template or
            ' record) and leaves Me.codice unchanged.
            rec = archivioDB.Table_LavAnamFam_Get(codice, True)
            _recordAttivo = (rec.attivo = "S")
            ' Overwriting codiceLavoratore makes the form follow the worker stored on the record.
            Me.codiceLavoratore = rec.codLav
            ' Any eredopatie value other than "S" leaves the box unchecked.
            CheckBoxEredopatie.Checked = (rec.eredopatie = "S")
            ' Every text field goes through Testo, so an unset field shows an empty box, and a
            ' later save leaves that box at the rec.Reset default.
            ComboBoxPadre_Patologia1.Text = Testo(rec.padre_patologia1)
            ComboBoxPadre_Patologia2.Text = Testo(rec.padre_patologia2)
            ComboBoxPadre_CausaDecesso.Text = Testo(rec.padre_causaDecesso)
            ComboBoxMadre_Patologia1.Text = Testo(rec.madre_patologia1)
            ComboBoxMadre_Patologia2.Text = Testo(rec.madre_patologia2)
            ComboBoxMadre_CausaDecesso.Text = Testo(rec.madre_causaDecesso)
            ComboBoxCollaterale1_Patologia1.Text = Testo(rec.collaterale1_patologia1)
            ComboBoxCollaterale1_Patologia2.Text = Testo(rec.collaterale1_patologia2)
            ComboBoxCollaterale2_Patologia1.Text = Testo(rec.collaterale2_patologia1)
            ComboBoxCollaterale2_Patologia2.Text = Testo(rec.collaterale2_patologia2)
            ComboBoxCollaterale3_Patologia1.Text = Testo(rec.collaterale3_patologia1)
            ComboBoxCollaterale3_Patologia2.Text = Testo(rec.collaterale3_patologia2)
            ComboBoxCollaterale4_Patologia1.Text = Testo(rec.collaterale4_patologia1)
            ComboBoxCollaterale4_Patologia2.Text = Testo(rec.collaterale4_patologia2)
            ' Example: an age of 45 shows "45", while -99 shows an empty box that IsNumeric later
            ' rejects on save.
            TextBoxPadre_EtaDecesso.Text = Numero(rec.padre_etaDecesso)
            TextBoxMadre_EtaDecesso.Text = Numero(rec.madre_etaDecesso)
            TextBoxCollaterale1.Text = Testo(rec.collaterale1)
            TextBoxCollaterale2.Text = Testo(rec.collaterale2)
            TextBoxCollaterale3.Text = Testo(rec.collaterale3)
            TextBoxCollaterale4.Text = Testo(rec.collaterale4)
            ' An exception anywhere in the load is shown and swallowed, and Aggiorna continues
            ' with whatever the controls already held.
            TextBoxCommenti.Text = Testo(rec.commenti)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The combo lists offer the values already entered in the archive.
    ''' </summary>
    Private Sub CaricaListe()
        ' Each table is read once per call and shared by every combo that uses it.
        Dim patologie As DataTable = archivioDB.GetDataTable("ListaAnamFam_AffettoDa")
        Dim cause As DataTable = archivioDB.GetDataTable("ListaAnamFam_CausaDec")
        ' All twelve disease combos, for father, mother and the four collaterals, get the same
        ' list. The cause-of-death list goes only to the father's and mother's combos.
        For Each combo As ComboBox In New ComboBox() {ComboBoxPadre_Patologia1, ComboBoxPadre_Patologia2, ComboBoxMadre_Patologia1, ComboBoxMadre_Patologia2, _
                                                      ComboBoxCollaterale1_Patologia1, ComboBoxCollaterale1_Patologia2, ComboBoxCollaterale2_Patologia1, ComboBoxCollaterale2_Patologia2, ComboBoxCollaterale3_Patologia1, ComboBoxCollaterale3_Patologia2, ComboBoxCollaterale4_Patologia1, ComboBoxCollaterale4_Patologia2}
            RiempiLista(combo, patologie)
        Next
        RiempiLista(ComboBoxPadre_CausaDecesso, cause)
        RiempiLista(ComboBoxMadre_CausaDecesso, cause)
    End Sub

    Private Sub RiempiLista(ByVal combo As ComboBox, ByVal tabella As DataTable)
        ' Items are cleared first, so repeated refreshes do not duplicate the entries.
        combo.Items.Clear()
        For Each riga As DataRow In tabella.Rows
            ' Rows with a null Descrizione are skipped, and duplicates are added as they come.
            ' Reading riga("Descrizione") throws if the table lacks that column.
            If Not IsDBNull(riga("Descrizione")) Then combo.Items.Add(riga("Descrizione").ToString)
        Next
    End Sub

    ''' <summary>
    ''' "@@@@@" (value not set) shows as an empty box.
    ''' </summary>
    Private Function Testo(ByVal valore As String) As String
        ' Any other string, including an empty one, is returned unchanged.
        If valore = "@@@@@" Then Return ""
        Return valore
    End Function

    ''' <summary>
    ''' -99 (number not set) shows as an empty box.
    ''' </summary>
    Private Function Numero(ByVal valore As Integer) As String
        ' Example: 45 returns "45" and 0 returns "0", so only -99 counts as unset.
        If valore = -99 Then Return ""
        Return valore.ToString
    End Function

End Class
