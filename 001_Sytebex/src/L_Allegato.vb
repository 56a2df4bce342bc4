' Windows Forms editor for one attachment record of a worker (description, file path, comments),
' shown either read-only or editable. Aggiorna is the single refresh path: it loads the record or
' a template through Carica, finds the neighbouring codes, relabels the form and calls
' CambiaStato, which switches the menus, the toolbar and the editability of Panel1. Saving only
' inserts records. Editing an existing record copies it into a new one through codiceModello, and
' after the insert the old code kept in _codiceDaSostituire is deactivated. Removal and restore
' set the active flag through Ri_Dis_Attiva with "N" or "S".
Option Strict On
Option Explicit On

Public Class L_Allegato
    ''' <summary>
    ''' Parametro in lettura scrittura: contiene il codice univoco che identifica il record da associare
    ''' </summary>
    ''' <remarks></remarks>
    Public codice As Int32 = 0
    ''' <summary>
    ''' Parametro in lettura/scrittura: contiene il codice lavoratore al quale è associato l'allegato
    ''' </summary>
    ''' <remarks></remarks>
    Public codiceLavoratore As Int32 = 0
    ''' <summary>
    ''' Parametro in scrittura: utilizzato per creare un nuovo documento come copia di uno già esistente
    ''' </summary>
    ''' <remarks></remarks>
    Public codiceModello As Int32 = 0
    ''' <summary>
    ''' Variabile utilizzata per rimuovere un record obsoleto
    ''' </summary>
    ''' <remarks></remarks>
    Private _codiceDaSostituire As Int32 = 0
    ''' <summary>
    ''' Parametri utilizzati per individuare il record (if>0) precedente e successivo a quello visualizzato
    ''' </summary>
    ''' <remarks></remarks>
    Private _codPrev As Int32 = 0, _codNext As Int32 = 0
    ''' <summary>
    ''' Se readOnly: il form è in consultazione;
    ''' se edit: il form è in aggiornamento dei dati
    ''' </summary>
    ''' <remarks></remarks>
    Private _stato As String = ""
    ''' <summary>
    ''' se falso il form non è caricato (utilizzato per evitare il multiplo refresh del form e gestisce le stampe)
    ''' </summary>
    ''' <remarks></remarks>
    Private _formAttivo As Boolean = True
    ''' <summary>
    ''' Se vero i campi editabili devono essere colorati a seconda dell'editabilità
    ''' </summary>
    ''' <remarks></remarks>
    Private _editabile As Boolean = False
    ''' <summary>
    ''' Se vero nella chiusura del form verifica tutte le eventuali modifiche apportate
    ''' </summary>
    ''' <remarks></remarks>
    Private _modificato As Boolean = False
    ''' <summary>
    ''' Se vero il record non è stato rimosso
    ''' </summary>
    ''' <remarks></remarks>
    Private _recordAttivo As Boolean = False

    ''' <summary>
    ''' Rebuilds the whole form from codice and codiceModello. The Finally block turns the progress
    ''' bar off even when loading throws.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            MainMenu.ProgressBar_Incrementa()
            _formAttivo = False
            _formAttivo = True
            _codPrev = 0
            _codNext = 0
            MainMenu.ProgressBar_Incrementa()
            ' A new record copies the template through Carica when one is given. The copy then
            ' takes the template's worker and its active flag, otherwise the fields are blanked.
            ' New records always open in the edit state.
            If Me.codice = 0 Then
                _editabile = True
                'Documento Nuovo
                If Me.codiceModello <> 0 Then
                    Carica(Me.codiceModello)
                Else
                    _recordAttivo = True
                    Reset()
                End If
                MainMenu.ProgressBar_Incrementa()
                CambiaStato("edit")
            Else
                _editabile = False
                Carica(Me.codice)
                'cerca eventuali codici adiacenti (prev. e succ)
                CalcolaCodiciAdiacenti("L_Allegato", codiceLavoratore, codice, _codPrev, _codNext)
                MainMenu.ProgressBar_Incrementa()
                CambiaStato("readOnly")
            End If
            ' LeggiLabel overwrites Me.Text first, so the worker name and the removed marker
            ' appended next do not pile up over repeated refreshes.
            LeggiLabel()
            Me.Text &= " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            If Not _recordAttivo Then
                Me.Text &= " - " & systemDB(9999, "RIMOSSO")
            End If

            ' This runs after CambiaStato so that it overrides the readOnly state, which would
            ' otherwise enable remove or restore for ordinary users.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                mnuDocumento_Rimuovi.Enabled = False
                mnuDocumento_Ripristina.Enabled = False
            End If
            MainMenu.ProgressBar_Incrementa()
        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    ''' <summary>
    ''' Closing while in the edit state asks whether to discard changes, and answering No keeps the
    ''' form open. In the readOnly state it closes without asking.
    ''' </summary>
    Private Sub L_Allegato_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub L_Allegato_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)
            Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_Allegato_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' Applies one of two states. "readOnly" enables navigation and the document menus and locks
    ''' Panel1. "edit" enables only save, save-and-exit, cancel and reset, and unlocks Panel1. Any
    ''' other string only stores _stato.
    ''' </summary>
    Private Sub CambiaStato(ByVal newStato As String)
        Dim valore As String = ""
        Try
            _stato = newStato
            Select Case _stato
                Case "readOnly"
                    _modificato = False
                    AggiornaToolStripButton.Enabled = True
                    PrecedenteToolStripButton.Enabled = True
                    SuccessivoToolStripButton.Enabled = True
                    SalvaToolStripButton.Enabled = False
                    SalvaEsciToolStripButton.Enabled = False
                    AnnullaToolStripButton.Enabled = False
                    ResetToolStripButton.Enabled = False
                    mnuDocumento_Nuovo.Enabled = True
                    mnuDocumento_Modifica.Enabled = True
                    mnuDocumento_ApriLavoratore.Enabled = True
                    ' Remove and restore are mutually exclusive, following whether the record is
                    ' currently active.
                    mnuDocumento_Rimuovi.Enabled = _recordAttivo
                    mnuDocumento_Ripristina.Enabled = Not _recordAttivo
                    mnuControllo.Enabled = True
                    ' Opening the attachment is allowed only for a non-blank path that exists on
                    ' disk. A path that is set but missing shows a warning on every read-only
                    ' refresh.
                    valore = TextBoxFile.Text.Trim
                    If valore = "" Then
                        mnuApriAllegato.Enabled = False
                    ElseIf My.Computer.FileSystem.FileExists(valore) Then
                        mnuApriAllegato.Enabled = True
                    Else
                        mnuApriAllegato.Enabled = False
                        Messaggio(TipoMsg.Exclamation, systemDB(5022, "File non trovato"))
                    End If

                    abilitaOggetti(Panel1, False, False)
                Case "edit"
                    _modificato = True
                    AggiornaToolStripButton.Enabled = False
                    PrecedenteToolStripButton.Enabled = False
                    SuccessivoToolStripButton.Enabled = False
                    SalvaToolStripButton.Enabled = True
                    SalvaEsciToolStripButton.Enabled = True
                    AnnullaToolStripButton.Enabled = True
                    ResetToolStripButton.Enabled = True
                    mnuDocumento_Nuovo.Enabled = False
                    mnuDocumento_Modifica.Enabled = False
                    mnuDocumento_ApriLavoratore.Enabled = False
                    mnuDocumento_Rimuovi.Enabled = False
                    mnuDocumento_Ripristina.Enabled = False
                    mnuApriAllegato.Enabled = False
                    mnuControllo.Enabled = False
                    abilitaOggetti(Panel1, True, False)
            End Select
            If systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the label colours from _editabile and then replaces each caption with systemDB's text
    ''' for its numeric key, passing the current caption as the second argument.
    ''' </summary>
    Private Sub LeggiLabel()
        Try
            If _editabile Then
                LabelDescrizione.ForeColor = coloreCampoObbligatorio
                LabelFile.ForeColor = coloreCampoObbligatorio
            Else
                LabelDescrizione.ForeColor = SystemColors.ControlText
                LabelFile.ForeColor = SystemColors.ControlText
            End If
            Me.Text = systemDB(5582, "Allegato")
            mnuDocumento.Text = systemDB(5581, mnuDocumento.Text)
            mnuDocumento_Nuovo.Text = systemDB(3054, mnuDocumento_Nuovo.Text)
            mnuDocumento_Modifica.Text = systemDB(1070, mnuDocumento_Modifica.Text)
            mnuDocumento_ApriLavoratore.Text = systemDB(9999, mnuDocumento_ApriLavoratore.Text)
            mnuDocumento_Rimuovi.Text = systemDB(1045, mnuDocumento_Rimuovi.Text)
            mnuDocumento_Ripristina.Text = systemDB(1046, mnuDocumento_Ripristina.Text)
            mnuDocumento_Esci.Text = systemDB(3634, mnuDocumento_Esci.Text)
            mnuApriAllegato.Text = systemDB(5144, mnuApriAllegato.Text)
            mnuControllo.Text = systemDB(3071, mnuControllo.Text)
            AggiornaToolStripButton.Text = systemDB(5563, AggiornaToolStripButton.Text)
            PrecedenteToolStripButton.Text = systemDB(9999, PrecedenteToolStripButton.Text)
            SuccessivoToolStripButton.Text = systemDB(9999, SuccessivoToolStripButton.Text)
            SalvaToolStripButton.Text = systemDB(3014, SalvaToolStripButton.Text)
            SalvaEsciToolStripButton.Text = systemDB(9999, SalvaEsciToolStripButton.Text)
            AnnullaToolStripButton.Text = systemDB(2031, AnnullaToolStripButton.Text)
            ResetToolStripButton.Text = systemDB(3684, ResetToolStripButton.Text)
            LabelDescrizione.Text = systemDB(3599, LabelDescrizione.Text)
            LabelFile.Text = systemDB(5170, LabelFile.Text)
            LabelCommenti.Text = systemDB(3216, LabelCommenti.Text)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

#Region "*** Procedure per la gestione della Toolbar"
    Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Me.Aggiorna()
    End Sub

    ''' <summary>
    ''' Builds a Record_Lav_Allegati from the form and inserts it. Save is enabled only in the edit
    ''' state, which Aggiorna enters only when codice is zero, so this path always inserts.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        Dim rec As New Record_Lav_Allegati
        Dim ret As Int32
        Try
            ' Spaces are cleaned and texts truncated before the values are copied, so the record
            ' receives the adjusted text.
            eliminaSpazi(Panel1)
            troncaTesti(Panel1)
            rec.Reset(True)
            rec.codice = Me.codice
            rec.codLav = Me.codiceLavoratore
            ' Blank boxes leave the field as rec.Reset(True) set it, instead of assigning an empty
            ' string.
            If TextBoxDescrizione.Text <> "" Then rec.descrizione = TextBoxDescrizione.Text
            If TextBoxFile.Text <> "" Then rec.nomeFile = TextBoxFile.Text
            If TextBoxCommenti.Text <> "" Then rec.commenti = TextBoxCommenti.Text
            If _recordAttivo Then
                rec.attivo = "S"
            Else
                rec.attivo = "N"
            End If
            rec.mod_data = Now.Date
            rec.mod_user = actUser.CF
            ' If validation fails, nothing is saved and the form stays in the edit state with its
            ' current values.
            If rec.DatiValidi(True) Then
                If Me.codice = 0 Then
                    'Inserisce il nuovo record
                    ret = archivioDB.Table_LavAllegati_Insert(rec, True)
                End If
                ' A negative insert result aborts the save and leaves the form editable. A
                ' nonnegative result is taken as the new record's code.
                If ret < 0 Then
                    Messaggio(TipoMsg.Exclamation, systemDB(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If
                If Me.codice = 0 Then
                    Me.codice = ret
                    Me.codiceModello = 0
                    ' The old record is deactivated only after its replacement has been inserted,
                    ' so a failed insert leaves the original active.
                    If _codiceDaSostituire <> 0 Then
                        archivioDB.Ri_Dis_Attiva("L_Allegato", _codiceDaSostituire, "N", True)
                        _codiceDaSostituire = 0
                    End If
                End If
                ' With codice now nonzero, the refresh reloads the saved record in readOnly, which
                ' also clears _modificato.
                Me.Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Because codice is still zero here, Aggiorna reloads the template fields, or blanks when
    ''' there is no template, and the form stays in the edit state.
    ''' </summary>
    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Me.Aggiorna()
            End If
        End If

    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        Reset()
    End Sub
#End Region

#Region "*** Procedure per la gestione del Men¨"
    ''' <summary>
    ''' Starts a new record prefilled from the current one. The original stays untouched because
    ''' _codiceDaSostituire is not set.
    ''' </summary>
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        Me.codiceModello = Me.codice
        Me.codice = 0
        Me.Aggiorna()
    End Sub

    ''' <summary>
    ''' Editing is done by copying. For example, with codice 42, the copy starts from 42, and after
    ''' the insert returns 57, record 42 is deactivated and the form shows 57.
    ''' </summary>
    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        Me.codiceModello = Me.codice
        _codiceDaSostituire = Me.codice
        Me.codice = 0
        Me.Aggiorna()
    End Sub

    ''' <summary>
    ''' Only users whose type is at most Amministratore_Light may remove a record. A positive result
    ''' from Ri_Dis_Attiva triggers a refresh that shows the removed marker.
    ''' </summary>
    Private Sub mnuDocumento_Rimuovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Rimuovi.Click
        Try
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            If archivioDB.Ri_Dis_Attiva("L_Allegato", Me.codice, "N", True) > 0 Then
                Me.Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors removal, setting the active flag back to "S" under the same user check.
    ''' </summary>
    Private Sub mnuDocumento_Ripristina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Ripristina.Click
        Try
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            If archivioDB.Ri_Dis_Attiva("L_Allegato", Me.codice, "S", True) > 0 Then
                Me.Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub

    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        archivioDB.ShowControlloInfo("L_Allegato", Me.codice)
    End Sub
#End Region

    ''' <summary>
    ''' Clears only the three text boxes. Codes and flags are kept, so Reset during editing still
    ''' saves against the same worker and template settings.
    ''' </summary>
    Private Sub Reset()
        Try
            TextBoxDescrizione.Text = ""
            TextBoxFile.Text = ""
            TextBoxCommenti.Text = ""
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter shadows the codice field, so loading a template does not change Me.codice. The
    ''' worker code and active flag are taken from the loaded record.
    ''' </summary>
    Private Sub Carica(ByVal codice As Int32)
        Dim rec As New Record_Lav_Allegati
        Try
            rec = archivioDB.Table_LavAllegati_Get(codice, False)
            _recordAttivo = (rec.attivo = "S")
            Me.codiceLavoratore = rec.codLav
            TextBoxDescrizione.Text = rec.descrizione
            TextBoxFile.Text = rec.nomeFile
            TextBoxCommenti.Text = rec.commenti
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the full path of the chosen file, starting the dialog in the default attachments
    ''' folder. Cancelling the dialog leaves the box unchanged.
    ''' </summary>
    Private Sub ButtonCercaFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCercaFile.Click
        Dim ofd As New OpenFileDialog
        Dim cartella As String = ""
        Try
            ofd.InitialDirectory = systemDB.DefaultCartellaAllegati
            ofd.Filter = "Tutti i file (*.*)|*.*"
            ofd.Title = systemDB(5582, "Allegato")
            If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                cartella = ofd.FileName
                TextBoxFile.Text = cartella
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Process.Start on a file path opens it with the application associated with its type. Missing
    ''' or blank paths are silently ignored.
    ''' </summary>
    Private Sub mnuApriAllegato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuApriAllegato.Click
        Dim cartella As String = ""
        Try
            cartella = TextBoxFile.Text.Trim
            If cartella <> "" Then
                If My.Computer.FileSystem.FileExists(cartella) Then
                    Process.Start(cartella)
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        Try
            If codiceLavoratore > 0 Then
                ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the previous attachment in its own form and then closes this one. In readOnly,
    ''' _modificato is false, so the close is not questioned.
    ''' </summary>
    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        Try
            If _codPrev > 0 Then
                ApriScheda("L_Allegato", _codPrev, 0, 0, "")
                mnuDocumento_Esci_Click(sender, e)
            Else
                Beep()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        Try
            If _codNext > 0 Then
                ApriScheda("L_Allegato", _codNext, 0, 0, "")
                mnuDocumento_Esci_Click(sender, e)
            Else
                Beep()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes only if the save reached the readOnly refresh, which clears _modificato. A failed
    ''' validation or insert leaves the form open for correction.
    ''' </summary>
    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        Try
            SalvaToolStripButton_Click(sender, e)
            If Not _modificato Then
                mnuDocumento_Esci_Click(sender, e)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
