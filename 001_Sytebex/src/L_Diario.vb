Option Strict On
Option Explicit On

''' <summary>
''' The record card for one entry of a worker's care diary. Set codice to open a record, or leave
''' it 0 with codiceModello or codiceLavoratore set to create one. Same shell as L_Allegato.
''' </summary>
Public Class L_Diario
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
    ''' Holds the code of the record that "Modifica" is replacing. While it is not 0, the next
    ''' successful insert deactivates that record and clears this field again.
    ''' </summary>
    Private _codiceDaSostituire As Int32 = 0
    ''' <summary>
    ''' Codes of the neighbouring records, found only when a saved record is opened. 0 means there
    ''' is no neighbour, and the navigation buttons then beep.
    ''' </summary>
    Private _codPrev As Int32 = 0, _codNext As Int32 = 0
    ''' <summary>
    ''' Holds "edit" or "readOnly" and is set only in CambiaStato.
    ''' </summary>
    Private _stato As String = ""
    ''' <summary>
    ''' True only while a new record is being written. LeggiLabel reads it to colour the mandatory
    ''' field label.
    ''' </summary>
    Private _editabile As Boolean = False
    ''' <summary>
    ''' True for the whole time the card is in edit. It controls the prompts on closing and
    ''' cancelling, and whether "save and exit" closes the form.
    ''' </summary>
    Private _modificato As Boolean = False
    ''' <summary>
    ''' Mirrors the record's attivo flag ("S" = active). It sets which of Rimuovi and Ripristina is
    ''' offered and the attivo value written on save. Aggiorna sets it, through Carica or directly,
    ''' before it is read.
    ''' </summary>
    Private _recordAttivo As Boolean = False

    ''' <summary>
    ''' Reloads the form from the public codes, as L_Allegato.Aggiorna does.
    ''' </summary>
    Public Sub Aggiorna()
        ' Aggiorna is the single entry point that puts the card in a state. With codice 0 it
        ' prepares a new record in edit. With any other codice it loads that record read-only.
        ' Load, refresh, cancel, save and every activation change come back here.
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            ' Cleared first so a new record never keeps the neighbours of the record shown before
            ' it.
            _codPrev = 0
            _codNext = 0
            If Me.codice = 0 Then
                _editabile = True
                'Documento Nuovo
                If Me.codiceModello <> 0 Then
                    ' Carica also overwrites codiceLavoratore and _recordAttivo from the template,
                    ' so the copy belongs to the template's worker.
                    Carica(Me.codiceModello)
                Else
                    _recordAttivo = True
                    Reset()
                End If
                CambiaStato("edit")
            Else
                _editabile = False
                Carica(Me.codice)
                'cerca eventuali codici adiacenti (prev. e succ)
                CalcolaCodiciAdiacenti("L_Diario", codiceLavoratore, codice, _codPrev, _codNext)
                CambiaStato("readOnly")
            End If
            ' LeggiLabel rewrites Me.Text, so it has to run before the worker name and the removed
            ' marker are appended. In the opposite order both would be lost.
            LeggiLabel()
            Me.Text &= " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            If Not _recordAttivo Then
                Me.Text &= " - " & systemDB.VociLingua(9999, "RIMOSSO")
            End If
            ' This runs after CambiaStato, so for plain users it overrides the enabling done
            ' there.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                mnuDocumento_Rimuovi.Enabled = False
                mnuDocumento_Ripristina.Enabled = False
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ' The Finally switches the progress bar off even when loading fails and the exception
            ' is shown.
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    Private Sub L_Diario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' _modificato stays True for the whole edit state, so any close while editing asks for
        ' confirmation. Answering No keeps the form open.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub L_Diario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)
            Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_Diario_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            ' Every toolbar and menu switch below is derived from this single flag. Read-only and
            ' edit enable opposite sets of commands.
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
            ' Remove is offered only for an active record, and restore only for a removed one. In
            ' edit both are off.
            mnuDocumento_Rimuovi.Enabled = lettura And _recordAttivo
            mnuDocumento_Ripristina.Enabled = lettura And Not _recordAttivo
            mnuControllo.Enabled = lettura
            ' Enables the input controls in Panel1 only in edit.
            abilitaOggetti(Panel1, Not lettura, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LeggiLabel()
        Try
            ' Mandatory fields are marked only while the fields can be edited.
            Dim colore As Color = SystemColors.ControlText
            ' The text label is highlighted as mandatory only while the record is new and
            ' editable.
            If _editabile Then colore = coloreCampoObbligatorio
            LabelTesto.ForeColor = colore
            ' The title is rebuilt from scratch on every call. Aggiorna then appends the worker
            ' and the removed marker.
            Me.Text = systemDB.VociLingua(9999, "Diario assistenziale")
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
            LabelData.Text = systemDB.VociLingua(3057, LabelData.Text)
            LabelAutore.Text = systemDB.VociLingua(9999, LabelAutore.Text)
            LabelTesto.Text = systemDB.VociLingua(9999, LabelTesto.Text)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

#Region "*** Procedure per la gestione della Toolbar"
    Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Me.Aggiorna()
    End Sub

    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        Dim rec As New Record_Lav_DiarioAssist
        Dim ret As Int32
        Try
            ' The panel texts are normalised before they are read, so the record gets the trimmed
            ' and length-limited values.
            eliminaSpazi(Panel1)
            troncaTesti(Panel1)
            ' The record starts from its reset values. Each field below is overwritten only when
            ' the form has a value for it: an unchecked date or an empty text keeps what Reset
            ' gave it.
            rec.Reset(True)
            rec.codice = Me.codice
            rec.codLav = Me.codiceLavoratore
            If DateTimePickerData.Checked Then rec.data = DateTimePickerData.Value.Date
            If TextBoxAutore.Text <> "" Then rec.autore = TextBoxAutore.Text
            If TextBoxTesto.Text <> "" Then rec.testo = TextBoxTesto.Text
            If _recordAttivo Then rec.attivo = "S" Else rec.attivo = "N"
            rec.mod_data = Now.Date
            rec.mod_user = actUser.CF
            ' When DatiValidi fails, nothing is written. The card stays in edit with _modificato
            ' True, so "save and exit" does not close it.
            If rec.DatiValidi(True) Then
                ' Worker records are never updated in place: a save always inserts.
                If Me.codice = 0 Then ret = archivioDB.Table_LavDiarioAssist_Insert(rec, True)
                If ret <= 0 Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If
                ' The new code becomes the current record. Clearing codiceModello makes the
                ' following Aggiorna open the saved record read-only instead of copying the
                ' template again.
                Me.codice = ret
                Me.codiceModello = 0
                ' "Modifica": the replaced record is switched off only after the insert succeeded.
                If _codiceDaSostituire <> 0 Then
                    archivioDB.Ri_Dis_Attiva("L_Diario", _codiceDaSostituire, "N", True)
                    _codiceDaSostituire = 0
                End If
                ' Reloading switches the card to readOnly and sets _modificato to False.
                ' SalvaEsciToolStripButton_Click relies on this.
                Me.Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        If _modificato Then
            ' Only a confirmed Yes discards the edits, by rebuilding the card from the public
            ' codes.
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Me.Aggiorna()
            End If
        End If
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Only the fields are cleared. _recordAttivo, the worker and a pending replacement are
        ' kept.
        Reset()
    End Sub

    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        If _codPrev > 0 Then
            ' The neighbour opens in its own card and this one closes. These buttons work only in
            ' readOnly, where _modificato is False, so closing does not prompt.
            ApriScheda("L_Diario", _codPrev, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        If _codNext > 0 Then
            ApriScheda("L_Diario", _codNext, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        SalvaToolStripButton_Click(sender, e)
        ' The form closes only when the save reached Aggiorna's readOnly state. After failed
        ' validation or a failed insert, _modificato is still True and the form stays open.
        If Not _modificato Then Me.Close()
    End Sub
#End Region

#Region "*** Procedure per la gestione del Menù"
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' The current record becomes the template of the new one and stays active.
        Me.codiceModello = Me.codice
        Me.codice = 0
        Me.Aggiorna()
    End Sub

    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        ' A new version: copied into a new record, and this one is deactivated on save.
        Me.codiceModello = Me.codice
        ' Remembered so that SalvaToolStripButton_Click deactivates this record once its copy has
        ' been inserted.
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
            ' The user-type check from Aggiorna is repeated here, so the change is refused even
            ' when this handler runs.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            ' The form is reloaded only when the activation call reports a change greater than 0,
            ' so the title and menu items follow the new state.
            If archivioDB.Ri_Dis_Attiva("L_Diario", Me.codice, newStato, True) > 0 Then Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub

    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        ' With no worker code, nothing is opened.
        If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
    End Sub

    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        archivioDB.ShowControlloInfo("L_Diario", Me.codice)
    End Sub
#End Region

    Private Sub Reset()
        ' A blank record defaults to today with the date box checked.
        DateTimePickerData.Value = Now.Date
        DateTimePickerData.Checked = True
        TextBoxAutore.Text = ""
        TextBoxTesto.Text = ""
    End Sub

    Private Sub Carica(ByVal codice As Int32)
        Dim rec As Record_Lav_DiarioAssist
        Try
            ' An exception here is only shown, and the fields keep their previous contents.
            rec = archivioDB.Table_LavDiarioAssist_Get(codice, False)
            _recordAttivo = (rec.attivo = "S")
            ' The worker is taken from the loaded record and replaces whatever the caller set.
            Me.codiceLavoratore = rec.codLav
            ' 1/1/1900 marks a missing date. The picker keeps its old value but is unchecked, so a
            ' later save leaves the date at its reset value.
            If rec.data <> #1/1/1900# Then DateTimePickerData.Value = rec.data
            DateTimePickerData.Checked = (rec.data <> #1/1/1900#)
            TextBoxAutore.Text = rec.autore
            TextBoxTesto.Text = rec.testo
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
