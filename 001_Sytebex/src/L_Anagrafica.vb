Option Strict On
Option Explicit On

''' <summary>
''' The record card for a worker's personal data (one version of them). Set codice to open a
''' record, or leave it 0 with codiceModello or codiceLavoratore set to create one. With
''' codiceLavoratore = 0 the save creates a new worker and opens its card. Same shell as L_Allegato.
''' </summary>
Public Class L_Anagrafica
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
    ''' mnuDocumento_Modifica_Click and the next successful save. The save deactivates that record
    ''' only after its own insert returned a positive code, then puts this back to 0.
    ''' </summary>
    Private _codiceDaSostituire As Int32 = 0
    ''' <summary>
    ''' Codes of the neighbouring records of the same worker. CalcolaCodiciAdiacenti fills them only
    ''' when a saved record is opened read-only. Aggiorna clears both to 0 first, and a 0 makes
    ''' Precedente or Successivo beep instead of opening a card.
    ''' </summary>
    Private _codPrev As Int32 = 0, _codNext As Int32 = 0
    ''' <summary>
    ''' Holds "readOnly" or "edit" and is written only by CambiaStato, which treats any string other
    ''' than "readOnly" as edit.
    ''' </summary>
    Private _stato As String = ""
    ''' <summary>
    ''' True only while a new record is being composed (codice = 0); LeggiLabel reads it to decide
    ''' whether the mandatory labels are coloured.
    ''' </summary>
    Private _editabile As Boolean = False
    ''' <summary>
    ''' CambiaStato sets it to True on entering edit and False on entering readOnly. FormClosing,
    ''' Annulla and SalvaEsci read it to decide whether to ask or to close.
    ''' </summary>
    Private _modificato As Boolean = False
    ''' <summary>
    ''' Mirrors the record's attivo flag ("S" gives True). A blank new record starts True, and a
    ''' copy inherits the flag of its template through Carica. The save writes it back as "S" or
    ''' "N", so a copy of a removed record is saved removed too.
    ''' </summary>
    Private _recordAttivo As Boolean = False
    ''' <summary>
    ''' Parametro in scrittura: nome proposto per un nuovo lavoratore
    ''' </summary>
    Public nomeNuovoLavoratore As String = ""

    ''' <summary>
    ''' Reloads the form from the public codes, as L_Allegato.Aggiorna does.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            ' The progress bar is switched off in the Finally block, so it is released even when
            ' loading throws.
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            _codPrev = 0
            _codNext = 0
            ' codice = 0 means a new record: a copy of codiceModello when that is set, otherwise a
            ' blank form. A non-zero codice is loaded for viewing only.
            If Me.codice = 0 Then
                _editabile = True
                'Documento Nuovo
                If Me.codiceModello <> 0 Then
                    ' Carica also takes the template's worker code and attivo flag, so the new
                    ' record belongs to the same worker as its template.
                    Carica(Me.codiceModello)
                Else
                    _recordAttivo = True
                    Reset()
                End If
                CambiaStato("edit")
            Else
                _editabile = False
                ' Carica must run before CalcolaCodiciAdiacenti. It replaces codiceLavoratore with
                ' the worker of the loaded record, and the neighbours are searched within that
                ' worker.
                Carica(Me.codice)
                'cerca eventuali codici adiacenti (prev. e succ)
                CalcolaCodiciAdiacenti("L_Anagrafica", codiceLavoratore, codice, _codPrev, _codNext)
                CambiaStato("readOnly")
            End If
            ' LeggiLabel rewrites Me.Text from scratch, so the worker name and removed mark
            ' appended below never pile up over repeated calls to Aggiorna.
            LeggiLabel()
            ' For a blank new worker, codiceLavoratore is still 0 at this point, so the attribute
            ' is requested for worker 0.
            Me.Text &= " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            If Not _recordAttivo Then
                Me.Text &= " - " & systemDB.VociLingua(9999, "RIMOSSO")
            End If
            ' This runs after CambiaStato and overrides the enabling it gave Rimuovi and
            ' Ripristina, so users above Amministratore_Light never get either item.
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

    Private Sub L_Anagrafica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a No answer cancels the close. In readOnly _modificato is False, so a viewed record
        ' closes without asking.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub L_Anagrafica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)
            Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_Anagrafica_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            ' Example: CambiaStato("readOnly") gives lettura = True, which enables browsing and
            ' the menu and disables Salva, SalvaEsci, Annulla and Reset. CambiaStato("edit") gives
            ' the exact opposite.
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
            ' At most one of Rimuovi and Ripristina is enabled, chosen by the current attivo flag,
            ' and neither is enabled in edit.
            mnuDocumento_Rimuovi.Enabled = lettura And _recordAttivo
            mnuDocumento_Ripristina.Enabled = lettura And Not _recordAttivo
            mnuControllo.Enabled = lettura
            ' The fields inside Panel1 accept input only in edit.
            abilitaOggetti(Panel1, Not lettura, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LeggiLabel()
        Try
            ' Mandatory fields are marked only while the fields can be edited.
            Dim colore As Color = SystemColors.ControlText
            If _editabile Then colore = coloreCampoObbligatorio
            LabelNome.ForeColor = colore
            LabelSesso.ForeColor = colore
            LabelN_Data.ForeColor = colore
            Me.Text = systemDB.VociLingua(3135, "Anagrafica")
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
            LabelNome.Text = systemDB.VociLingua(9999, LabelNome.Text)
            LabelSesso.Text = systemDB.VociLingua(3104, LabelSesso.Text)
            LabelCF.Text = systemDB.VociLingua(4270, LabelCF.Text)
            LabelN_Data.Text = systemDB.VociLingua(9999, LabelN_Data.Text)
            LabelN_Comune.Text = systemDB.VociLingua(9999, LabelN_Comune.Text)
            LabelN_Prov.Text = systemDB.VociLingua(4428, LabelN_Prov.Text)
            LabelN_Stato.Text = systemDB.VociLingua(4567, LabelN_Stato.Text)
            LabelNazionalita.Text = systemDB.VociLingua(5660, LabelNazionalita.Text)
            LabelRecapito.Text = systemDB.VociLingua(9999, LabelRecapito.Text)
            LabelEmail.Text = systemDB.VociLingua(9999, LabelEmail.Text)
            LabelRes_Indirizzo.Text = systemDB.VociLingua(9999, LabelRes_Indirizzo.Text)
            LabelRes_Comune.Text = systemDB.VociLingua(4427, LabelRes_Comune.Text)
            LabelRes_Provincia.Text = systemDB.VociLingua(4428, LabelRes_Provincia.Text)
            LabelRes_CAP.Text = systemDB.VociLingua(4426, LabelRes_CAP.Text)
            LabelRes_Telefono.Text = systemDB.VociLingua(5370, LabelRes_Telefono.Text)
            LabelDataAssunzione.Text = systemDB.VociLingua(4274, LabelDataAssunzione.Text)
            LabelMatricola.Text = systemDB.VociLingua(9999, LabelMatricola.Text)
            LabelMed_Nome.Text = systemDB.VociLingua(9999, LabelMed_Nome.Text)
            LabelMed_Indirizzo.Text = systemDB.VociLingua(9999, LabelMed_Indirizzo.Text)
            LabelMed_Telefono.Text = systemDB.VociLingua(5370, LabelMed_Telefono.Text)
            LabelMed_Email.Text = systemDB.VociLingua(9999, LabelMed_Email.Text)
            LabelMed_CF.Text = systemDB.VociLingua(4270, LabelMed_CF.Text)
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
        ' Every save builds a fresh record from the screen; nothing is carried over from the
        ' record that Carica read.
        Dim rec As New Record_Lav_Anagrafica
        Dim ret As Int32
        Try
            ' Both helpers work on Panel1 before any control is read, so the checks below see the
            ' text as these calls leave it.
            eliminaSpazi(Panel1)
            troncaTesti(Panel1)
            ' rec.Reset(True) gives every field its default. Each If below overwrites a field only
            ' when its box is non-empty, so an empty box leaves that default in the record.
            rec.Reset(True)
            rec.codice = Me.codice
            rec.codLav = Me.codiceLavoratore
            If TextBoxNome.Text <> "" Then rec.nome = TextBoxNome.Text
            ' A SelectedIndex of -1 means no sex was chosen, and the default from rec.Reset stays.
            If ComboBoxSesso.SelectedIndex >= 0 Then rec.sesso = CStr(ComboBoxSesso.SelectedItem)
            ' An unchecked picker stores no date. Only the date part of the value is kept, so the
            ' time of day is dropped.
            If DateTimePickerN_Data.Checked Then rec.n_data = DateTimePickerN_Data.Value.Date
            If DateTimePickerDataAssunzione.Checked Then rec.dataAssunzione = DateTimePickerDataAssunzione.Value.Date
            If TextBoxCF.Text <> "" Then rec.cf = TextBoxCF.Text
            If TextBoxN_Comune.Text <> "" Then rec.n_comune = TextBoxN_Comune.Text
            If TextBoxN_Prov.Text <> "" Then rec.n_prov = TextBoxN_Prov.Text
            If TextBoxN_Stato.Text <> "" Then rec.n_stato = TextBoxN_Stato.Text
            If TextBoxNazionalita.Text <> "" Then rec.nazionalita = TextBoxNazionalita.Text
            If TextBoxRecapito.Text <> "" Then rec.recapito = TextBoxRecapito.Text
            If TextBoxEmail.Text <> "" Then rec.email = TextBoxEmail.Text
            If TextBoxRes_Indirizzo.Text <> "" Then rec.res_indirizzo = TextBoxRes_Indirizzo.Text
            If TextBoxRes_Comune.Text <> "" Then rec.res_comune = TextBoxRes_Comune.Text
            If TextBoxRes_Provincia.Text <> "" Then rec.res_provincia = TextBoxRes_Provincia.Text
            If TextBoxRes_CAP.Text <> "" Then rec.res_cap = TextBoxRes_CAP.Text
            If TextBoxRes_Telefono.Text <> "" Then rec.res_telefono = TextBoxRes_Telefono.Text
            If TextBoxMatricola.Text <> "" Then rec.matricola = TextBoxMatricola.Text
            If TextBoxMed_Nome.Text <> "" Then rec.med_nome = TextBoxMed_Nome.Text
            If TextBoxMed_Indirizzo.Text <> "" Then rec.med_indirizzo = TextBoxMed_Indirizzo.Text
            If TextBoxMed_Telefono.Text <> "" Then rec.med_telefono = TextBoxMed_Telefono.Text
            If TextBoxMed_Email.Text <> "" Then rec.med_email = TextBoxMed_Email.Text
            If TextBoxMed_CF.Text <> "" Then rec.med_cf = TextBoxMed_CF.Text
            If TextBoxCommenti.Text <> "" Then rec.commenti = TextBoxCommenti.Text
            If _recordAttivo Then rec.attivo = "S" Else rec.attivo = "N"
            ' mod_data is today's date without the time, and mod_user is the CF of the logged-in
            ' user.
            rec.mod_data = Now.Date
            rec.mod_user = actUser.CF
            ' Nothing is written unless DatiValidi(True) returns True. Otherwise the form stays in
            ' edit with _modificato still True.
            If rec.DatiValidi(True) Then
                ' Worker records are never updated in place: a save always inserts.
                If Me.codice = 0 Then ret = archivioDB.Table_LavAnagrafica_Insert(rec, True)
                ' Save is enabled only in edit, and Aggiorna enters edit only with codice = 0, so
                ' the insert is the path taken. A result of 0 or less shows the error and leaves
                ' the form in edit.
                If ret <= 0 Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If
                ' This must be read before Aggiorna, which through Carica replaces
                ' codiceLavoratore with the worker stored on the saved record.
                Dim nuovoLavoratore As Boolean = (Me.codiceLavoratore = 0)
                ' codice takes the new key and codiceModello is cleared. Aggiorna then reloads the
                ' saved record read-only instead of the template in edit.
                Me.codice = ret
                Me.codiceModello = 0
                ' "Modifica": the replaced record is switched off only after the insert succeeded.
                If _codiceDaSostituire <> 0 Then
                    archivioDB.Ri_Dis_Attiva("L_Anagrafica", _codiceDaSostituire, "N", True)
                    _codiceDaSostituire = 0
                End If
                ' Aggiorna enters readOnly, which sets _modificato to False; SalvaEsci depends on
                ' this to know the save succeeded.
                Me.Aggiorna()
                ' A new worker: Carica has just read its code from the saved record.
                If nuovoLavoratore Then ApriScheda("Lavoratore", Me.codiceLavoratore, 0, 0, "")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        ' In readOnly _modificato is False and nothing happens. On Yes, Aggiorna reloads from the
        ' unchanged codes, so with codice still 0 the form returns to the template or the blank
        ' form, still in edit.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Me.Aggiorna()
            End If
        End If
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Clears the form to blank new-record values even while editing a copy. codiceModello and
        ' _recordAttivo are left as they were.
        Reset()
    End Sub

    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        ' A code of 0 means no neighbour was found, and the button beeps instead.
        If _codPrev > 0 Then
            ApriScheda("L_Anagrafica", _codPrev, 0, 0, "")
            ' The adjacent card opens before this one closes. Since this form is read-only,
            ' _modificato is False and closing does not ask.
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        If _codNext > 0 Then
            ApriScheda("L_Anagrafica", _codNext, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        SalvaToolStripButton_Click(sender, e)
        ' The form closes only if the save reached Aggiorna and switched to readOnly. A failed
        ' check, a failed insert or an exception keeps _modificato True, so the form stays open.
        If Not _modificato Then Me.Close()
    End Sub
#End Region

#Region "*** Procedure per la gestione del Menù"
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' The current record becomes the template of the new one and stays active.
        Me.codiceModello = Me.codice
        ' A zero codice sends Aggiorna down the new-record branch, where Carica loads the template
        ' from codiceModello.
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
            ' The user check that disables these menu items in Aggiorna is repeated here before
            ' anything is written.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            ' Only a positive result from Ri_Dis_Attiva reloads the form, which refreshes the
            ' title, the removed mark and the Rimuovi/Ripristina items.
            If archivioDB.Ri_Dis_Attiva("L_Anagrafica", Me.codice, newStato, True) > 0 Then Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub

    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        ' With codiceLavoratore at 0, as on a blank new worker, nothing opens.
        If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
    End Sub

    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        archivioDB.ShowControlloInfo("L_Anagrafica", Me.codice)
    End Sub
#End Region

    Private Sub Reset()
        ' A blank new worker takes the name passed by the caller, if any.
        TextBoxNome.Text = nomeNuovoLavoratore
        ' Both dates start at today but unchecked, so Save stores no date unless the user ticks
        ' the picker.
        ComboBoxSesso.SelectedItem = "M"
        DateTimePickerN_Data.Value = Now.Date
        DateTimePickerN_Data.Checked = False
        DateTimePickerDataAssunzione.Value = Now.Date
        DateTimePickerDataAssunzione.Checked = False
        TextBoxCF.Text = ""
        TextBoxN_Comune.Text = ""
        TextBoxN_Prov.Text = ""
        TextBoxN_Stato.Text = ""
        TextBoxNazionalita.Text = ""
        TextBoxRecapito.Text = ""
        TextBoxEmail.Text = ""
        TextBoxRes_Indirizzo.Text = ""
        TextBoxRes_Comune.Text = ""
        TextBoxRes_Provincia.Text = ""
        TextBoxRes_CAP.Text = ""
        TextBoxRes_Telefono.Text = ""
        TextBoxMatricola.Text = ""
        TextBoxMed_Nome.Text = ""
        TextBoxMed_Indirizzo.Text = ""
        TextBoxMed_Telefono.Text = ""
        TextBoxMed_Email.Text = ""
        TextBoxMed_CF.Text = ""
        TextBoxCommenti.Text = ""
    End Sub

    Private Sub Carica(ByVal codice As Int32)
        Dim rec As Record_Lav_Anagrafica
        Try
            ' The parameter hides the codice field, so this reads the code passed in (the template
            ' or the record itself) and leaves Me.codice unchanged.
            rec = archivioDB.Table_LavAnagrafica_Get(codice, False)
            _recordAttivo = (rec.attivo = "S")
            ' Overwriting codiceLavoratore makes the form follow the worker stored on the record,
            ' whatever code the caller set.
            Me.codiceLavoratore = rec.codLav
            ComboBoxSesso.SelectedItem = rec.sesso
            ' A date of 1/1/1900 counts as missing. The picker keeps its previous value and is
            ' only unchecked, so a later save writes no date. Example: n_data = 1/1/1900 gives
            ' Checked = False.
            If rec.n_data <> #1/1/1900# Then DateTimePickerN_Data.Value = rec.n_data
            DateTimePickerN_Data.Checked = (rec.n_data <> #1/1/1900#)
            If rec.dataAssunzione <> #1/1/1900# Then DateTimePickerDataAssunzione.Value = rec.dataAssunzione
            DateTimePickerDataAssunzione.Checked = (rec.dataAssunzione <> #1/1/1900#)
            TextBoxNome.Text = rec.nome
            TextBoxCF.Text = rec.cf
            TextBoxN_Comune.Text = rec.n_comune
            TextBoxN_Prov.Text = rec.n_prov
            TextBoxN_Stato.Text = rec.n_stato
            TextBoxNazionalita.Text = rec.nazionalita
            TextBoxRecapito.Text = rec.recapito
            TextBoxEmail.Text = rec.email
            TextBoxRes_Indirizzo.Text = rec.res_indirizzo
            TextBoxRes_Comune.Text = rec.res_comune
            TextBoxRes_Provincia.Text = rec.res_provincia
            TextBoxRes_CAP.Text = rec.res_cap
            TextBoxRes_Telefono.Text = rec.res_telefono
            TextBoxMatricola.Text = rec.matricola
            TextBoxMed_Nome.Text = rec.med_nome
            TextBoxMed_Indirizzo.Text = rec.med_indirizzo
            TextBoxMed_Telefono.Text = rec.med_telefono
            TextBoxMed_Email.Text = rec.med_email
            TextBoxMed_CF.Text = rec.med_cf
            TextBoxCommenti.Text = rec.commenti
        Catch ex As Exception
            ' An exception here is shown and swallowed, so Aggiorna carries on with whatever the
            ' controls already held.
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookupN_Comune_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupN_Comune.Click
        Dim resC As resCascata
        Try
            ' The trimmed current text is passed as the search. Only an esito of 0 replaces the
            ' box; any other result leaves the text as typed.
            resC = goCascata(TipoCascata.C, Me.TextBoxN_Comune.Text.Trim, "", False)
            If resC.esito = 0 Then Me.TextBoxN_Comune.Text = resC.testo
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookupRes_Comune_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupRes_Comune.Click
        Dim resC As resCascata
        Try
            ' The town list gives the name and, as its second code, the CAP.
            resC = goCascata(TipoCascata.C, Me.TextBoxRes_Comune.Text.Trim, "", False)
            If resC.esito = 0 Then
                Me.TextBoxRes_Comune.Text = resC.testo
                ' An empty codice2 leaves whatever CAP was already typed.
                If resC.codice2 <> "" Then Me.TextBoxRes_CAP.Text = resC.codice2
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
