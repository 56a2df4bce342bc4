Option Strict On
Option Explicit On

''' <summary>
''' The record card for one note of a worker. Set codice to open a record, or leave it 0 with
''' codiceModello or codiceLavoratore set to create one. Modelled on L_Allegato.
''' </summary>
Public Class L_Nota
    ''' <summary>Codice del record visualizzato (0 = nuovo)</summary>
    Public codice As Int32 = 0
    ''' <summary>Codice del lavoratore al quale è associato il record</summary>
    Public codiceLavoratore As Int32 = 0
    ''' <summary>Record da usare come modello per un nuovo documento</summary>
    Public codiceModello As Int32 = 0
    ''' <summary>
    ''' Set only by Modifica. It holds the code of the record that the next successful Salva
    ''' deactivates, so the new copy takes its place. Salva clears it afterwards.
    ''' </summary>
    Private _codiceDaSostituire As Int32 = 0
    ''' <summary>
    ''' Codes of the worker's neighbouring notes. They are reset to 0 on each Aggiorna and filled
    ''' only for a saved record. A value of 0 makes the Previous or Next button beep instead of
    ''' opening a card.
    ''' </summary>
    Private _codPrev As Int32 = 0, _codNext As Int32 = 0
    Private _stato As String = ""
    ''' <summary>
    ''' True when the card was opened as new or as a copy. LeggiLabel reads it only to colour the
    ''' mandatory label.
    ''' </summary>
    Private _editabile As Boolean = False
    ''' <summary>
    ''' Set by CambiaStato and true exactly while in edit mode. FormClosing, Annulla and SalvaEsci
    ''' read it to decide whether to ask before discarding or to close.
    ''' </summary>
    Private _modificato As Boolean = False
    ' True until a loaded record says otherwise: a blank new record is active.
    Private _recordAttivo As Boolean = True

    ''' <summary>
    ''' Rebuilds the whole card from codice and codiceModello. Codice 0 opens edit mode, either on a
    ''' copy of codiceModello or on blank fields. Any other codice loads that record read-only and
    ''' looks up its neighbours. It is called on load, on refresh, on cancel, after a save and after
    ''' the active state changes.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            MainMenu.ProgressBar_Incrementa()
            ' Cleared first, so a new record, which skips CalcolaCodiciAdiacenti, never keeps the
            ' neighbours of the record shown before.
            _codPrev = 0
            _codNext = 0
            If Me.codice = 0 Then
                _editabile = True
                If Me.codiceModello <> 0 Then
                    ' Copying a model also takes over its active flag and its worker code, so a
                    ' copy of a removed note is still marked as removed.
                    Carica(Me.codiceModello)
                Else
                    _recordAttivo = True
                    ' Reset clears only the fields, so the active flag for a blank record is set
                    ' here.
                    Reset()
                End If
                CambiaStato("edit")
            Else
                _editabile = False
                Carica(Me.codice)
                ' Runs after Carica has set codiceLavoratore from the record, so the neighbours
                ' are searched among that worker's notes.
                CalcolaCodiciAdiacenti("L_Nota", codiceLavoratore, codice, _codPrev, _codNext)
                CambiaStato("readOnly")
            End If
            ' LeggiLabel replaces Me.Text with the bare title, so the worker part and the removed
            ' mark must be appended after it.
            LeggiLabel()
            Me.Text &= " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            If Not _recordAttivo Then
                Me.Text &= " - " & systemDB(9999, "RIMOSSO")
            End If
            ' Runs after CambiaStato and overrides the Rimuovi/Ripristina enabling it has just
            ' set, for user types above Amministratore_Light.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                mnuDocumento_Rimuovi.Enabled = False
                mnuDocumento_Ripristina.Enabled = False
            End If
            MainMenu.ProgressBar_Incrementa()
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ' In Finally, so the progress bar is closed even when loading throws.
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    Private Sub L_Nota_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Outside edit mode nothing can have changed, so a read-only card closes without asking.
        ' Answering No cancels the close and keeps the edits.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub L_Nota_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)
            Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_Nota_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' Switches the card between "edit" and any other state. Navigation, refresh and the record
    ''' menus work only outside edit. Saving, cancelling and resetting work only in edit, and the
    ''' panel fields follow edit mode.
    ''' </summary>
    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            Dim modifica As Boolean = (_stato = "edit")
            ' Entering edit counts as a change, so closing or cancelling always asks.
            _modificato = modifica
            AggiornaToolStripButton.Enabled = Not modifica
            PrecedenteToolStripButton.Enabled = Not modifica
            SuccessivoToolStripButton.Enabled = Not modifica
            SalvaToolStripButton.Enabled = modifica
            SalvaEsciToolStripButton.Enabled = modifica
            AnnullaToolStripButton.Enabled = modifica
            ResetToolStripButton.Enabled = modifica
            mnuDocumento_Nuovo.Enabled = Not modifica
            mnuDocumento_Modifica.Enabled = Not modifica
            mnuDocumento_ApriLavoratore.Enabled = Not modifica
            ' Remove is offered only for an active record and Restore only for a removed one.
            ' Aggiorna may still turn both off by user type.
            mnuDocumento_Rimuovi.Enabled = (Not modifica) And _recordAttivo
            mnuDocumento_Ripristina.Enabled = (Not modifica) And Not _recordAttivo
            mnuControllo.Enabled = Not modifica
            abilitaOggetti(Panel1, modifica, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes each caption through systemDB with its current text as the second argument. It also
    ''' resets Me.Text, which is why Aggiorna calls it before appending to the title.
    ''' </summary>
    Private Sub LeggiLabel()
        Try
            If _editabile Then
                LabelTesto.ForeColor = coloreCampoObbligatorio
            Else
                LabelTesto.ForeColor = SystemColors.ControlText
            End If
            Me.Text = systemDB(9999, "Nota")
            mnuDocumento.Text = systemDB(5581, mnuDocumento.Text)
            mnuDocumento_Nuovo.Text = systemDB(3054, mnuDocumento_Nuovo.Text)
            mnuDocumento_Modifica.Text = systemDB(1070, mnuDocumento_Modifica.Text)
            mnuDocumento_ApriLavoratore.Text = systemDB(9999, mnuDocumento_ApriLavoratore.Text)
            mnuDocumento_Rimuovi.Text = systemDB(1045, mnuDocumento_Rimuovi.Text)
            mnuDocumento_Ripristina.Text = systemDB(1046, mnuDocumento_Ripristina.Text)
            mnuDocumento_Esci.Text = systemDB(3634, mnuDocumento_Esci.Text)
            mnuControllo.Text = systemDB(3071, mnuControllo.Text)
            AggiornaToolStripButton.Text = systemDB(5563, AggiornaToolStripButton.Text)
            PrecedenteToolStripButton.Text = systemDB(9999, PrecedenteToolStripButton.Text)
            SuccessivoToolStripButton.Text = systemDB(9999, SuccessivoToolStripButton.Text)
            SalvaToolStripButton.Text = systemDB(3014, SalvaToolStripButton.Text)
            SalvaEsciToolStripButton.Text = systemDB(9999, SalvaEsciToolStripButton.Text)
            AnnullaToolStripButton.Text = systemDB(2031, AnnullaToolStripButton.Text)
            ResetToolStripButton.Text = systemDB(3684, ResetToolStripButton.Text)
            LabelTesto.Text = systemDB(9999, LabelTesto.Text)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

#Region "*** Procedure per la gestione della Toolbar"
    Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Me.Aggiorna()
    End Sub

    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        Try
            ' Aggiorna runs only on success. Codice then holds the new code, so the card reloads
            ' that record read-only. On failure the card stays in edit mode with the typed text.
            If Salva() Then Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the fields into a new record and inserts it (worker records are never updated in
    ''' place). After "Modifica" the replaced record is deactivated once the insert has succeeded.
    ''' Returns False when the data are not valid or the insert fails; codice then stays 0.
    ''' </summary>
    Friend Function Salva() As Boolean
        Dim rec As New Record_Lav_Note
        Dim ret As Int32 = 0
        ' Spaces are removed and texts cut to length in the panel before the fields are read, so
        ' the record receives the cleaned values.
        eliminaSpazi(Panel1)
        troncaTesti(Panel1)
        rec.Reset(True)
        rec.codice = Me.codice
        rec.codLav = Me.codiceLavoratore
        ' An empty box leaves rec.testo as rec.Reset(True) set it, and DatiValidi decides whether
        ' that is acceptable.
        If TextBoxTesto.Text <> "" Then rec.testo = TextBoxTesto.Text
        ' A copy keeps the active flag of its model, so saving a copy of a removed note stores it
        ' as removed as well.
        If _recordAttivo Then
            rec.attivo = "S"
        Else
            rec.attivo = "N"
        End If
        rec.mod_data = Now.Date
        rec.mod_user = actUser.CF
        If Not rec.DatiValidi(True) Then Return False
        ' The insert returns the new record code. Any value of 0 or less is treated as a failed
        ' save.
        If Me.codice = 0 Then ret = archivioDB.Table_LavNote_Insert(rec, True)
        If ret <= 0 Then
            Messaggio(TipoMsg.Exclamation, systemDB(2084, "Errore. Documento non salvato"))
            Return False
        End If
        Me.codice = ret
        Me.codiceModello = 0
        ' Deactivation comes after the insert, so a failed insert leaves the original note active.
        ' Example: Modifica on note 12, then a Salva that inserts note 15, deactivates 12 and the
        ' card then shows 15.
        If _codiceDaSostituire <> 0 Then
            archivioDB.Ri_Dis_Attiva("L_Nota", _codiceDaSostituire, "N", True)
            _codiceDaSostituire = 0
        End If
        Return True
    End Function

    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        ' Only in edit mode. Yes reloads through Aggiorna, which with codice 0 copies the model
        ' again or clears the fields, so the card stays in edit mode.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Me.Aggiorna()
            End If
        End If
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Clears the text only; it neither leaves edit mode nor changes codiceModello or
        ' _codiceDaSostituire.
        Reset()
    End Sub

    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        ' Opens the previous note in a new card and closes this one. The button works only outside
        ' edit mode, so the close does not ask.
        If _codPrev > 0 Then
            ApriScheda("L_Nota", _codPrev, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        If _codNext > 0 Then
            ApriScheda("L_Nota", _codNext, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        ' A successful save reloads the card read-only, which clears _modificato and lets it
        ' close. A failed save leaves _modificato True, so the card stays open.
        SalvaToolStripButton_Click(sender, e)
        If Not _modificato Then Me.Close()
    End Sub
#End Region

#Region "*** Procedure per la gestione del Menu"
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' The shown note becomes the model of a new one. Unlike Modifica, it leaves
        ' _codiceDaSostituire at 0, so the original stays active after saving.
        Me.codiceModello = Me.codice
        Me.codice = 0
        Me.Aggiorna()
    End Sub

    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        ' The record is copied into a new one; on save this one is deactivated.
        Me.codiceModello = Me.codice
        ' Remembered so that Salva deactivates this note once its copy has been inserted.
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

    ''' <summary>
    ''' Sets the active flag of the shown record to stato, "S" or "N". The user-type check repeats
    ''' the menu disabling done in Aggiorna. The card reloads only when Ri_Dis_Attiva returns a
    ''' positive value.
    ''' </summary>
    Private Sub CambiaAttivo(ByVal stato As String)
        Try
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            If archivioDB.Ri_Dis_Attiva("L_Nota", Me.codice, stato, True) > 0 Then
                Me.Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub

    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        ' Does nothing for a card with no worker code.
        If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
    End Sub

    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        archivioDB.ShowControlloInfo("L_Nota", Me.codice)
    End Sub
#End Region

    Private Sub Reset()
        Try
            TextBoxTesto.Text = ""
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter hides the field codice, so loading a model leaves Me.codice at 0. If the read
    ''' throws, the fields keep what they showed before.
    ''' </summary>
    Private Sub Carica(ByVal codice As Int32)
        Dim rec As New Record_Lav_Note
        Try
            rec = archivioDB.Table_LavNote_Get(codice, False)
            ' Any value other than "S" counts as removed.
            _recordAttivo = (rec.attivo = "S")
            Me.codiceLavoratore = rec.codLav
            TextBoxTesto.Text = rec.testo
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
End Class
