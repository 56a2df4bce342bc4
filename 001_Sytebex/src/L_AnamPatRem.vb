Option Strict On
Option Explicit On

''' <summary>
''' The record card for one past or current illness of a worker. Set codice to open a record, or
''' leave it 0 with codiceModello or codiceLavoratore set to create one. Same shell as L_Allegato.
''' </summary>
Public Class L_AnamPatRem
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
    ''' Code of the record a "Modifica" copy will replace. mnuDocumento_Modifica_Click sets it, and
    ''' a successful save switches that record off and then clears this.
    ''' </summary>
    Private _codiceDaSostituire As Int32 = 0
    ''' <summary>
    ''' Neighbour codes of the same worker, filled only when an opened record is shown. A value of 0
    ''' makes the browse buttons beep.
    ''' </summary>
    Private _codPrev As Int32 = 0, _codNext As Int32 = 0
    ''' <summary>
    ''' Last mode given to CambiaStato, "edit" or "readOnly".
    ''' </summary>
    Private _stato As String = ""
    ''' <summary>
    ''' True for a new record or copy (codice = 0). LeggiLabel reads it to colour the mandatory
    ''' label.
    ''' </summary>
    Private _editabile As Boolean = False
    ''' <summary>
    ''' Dirty flag for the close and cancel prompts. CambiaStato sets it in edit and clears it in
    ''' readOnly.
    ''' </summary>
    Private _modificato As Boolean = False
    ''' <summary>
    ''' Follows the loaded record's attivo = "S", or True for a blank new record. It chooses between
    ''' Rimuovi and Ripristina.
    ''' </summary>
    Private _recordAttivo As Boolean = False

    ''' <summary>
    ''' Reloads the form from the public codes, as L_Allegato.Aggiorna does.
    ''' </summary>
    Public Sub Aggiorna()
        ' One Try with Finally, so the progress bar is switched off whatever fails.
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            ' Reloaded on every refresh and before the record, so the list includes pathologies
            ' saved since the card opened. If it throws, the Catch below also skips the record
            ' load.
            CaricaListe()
            ' Reset first, so a new record shows no neighbours from the previous one.
            _codPrev = 0
            _codNext = 0
            If Me.codice = 0 Then
                _editabile = True
                'Documento Nuovo
                If Me.codiceModello <> 0 Then
                    ' The copy takes the template's fields and worker, but codice stays 0, so the
                    ' save inserts a new record.
                    Carica(Me.codiceModello)
                Else
                    _recordAttivo = True
                    Reset()
                End If
                CambiaStato("edit")
            Else
                _editabile = False
                ' Carica sets codiceLavoratore, which the neighbour lookup and the title below
                ' need.
                Carica(Me.codice)
                'cerca eventuali codici adiacenti (prev. e succ)
                CalcolaCodiciAdiacenti("L_AnamPatRem", codiceLavoratore, codice, _codPrev, _codNext)
                ' After Carica, because CambiaStato reads _recordAttivo for the remove and restore
                ' items.
                CambiaStato("readOnly")
            End If
            ' LeggiLabel uses _editabile, set above, and resets Me.Text before the suffixes are
            ' appended.
            LeggiLabel()
            Me.Text &= " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            If Not _recordAttivo Then
                Me.Text &= " - " & systemDB.VociLingua(9999, "RIMOSSO")
            End If
            ' Placed after CambiaStato so it overrides the enablement set there for ordinary
            ' users.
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

    Private Sub L_AnamPatRem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' _modificato is True for the whole of edit mode, so closing from edit always asks. No
        ' cancels the close.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub L_AnamPatRem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)
            ' The first load runs here, so the caller sets the public codes before showing the
            ' form.
            Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_AnamPatRem_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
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
            mnuDocumento_Rimuovi.Enabled = lettura And _recordAttivo
            mnuDocumento_Ripristina.Enabled = lettura And Not _recordAttivo
            mnuControllo.Enabled = lettura
            ' Enables Panel1's fields in edit and disables them in readOnly.
            abilitaOggetti(Panel1, Not lettura, False)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LeggiLabel()
        Try
            ' Mandatory fields are marked only while the fields can be edited.
            Dim colore As Color = SystemColors.ControlText
            ' _editabile is True only when codice is 0, which is also the only time the card is in
            ' edit mode.
            If _editabile Then colore = coloreCampoObbligatorio
            LabelPatologia.ForeColor = colore
            ' The title restarts from the base caption each time, and Aggiorna appends the worker
            ' name and removed mark.
            Me.Text = systemDB.VociLingua(9999, "Anamnesi patologica")
            ' The current text is the fallback, so a missing entry keeps the designer caption.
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
            LabelPatologia.Text = systemDB.VociLingua(4041, LabelPatologia.Text)
            CheckBoxInAtto.Text = systemDB.VociLingua(9999, CheckBoxInAtto.Text)
            CheckBoxCompatibile.Text = systemDB.VociLingua(3781, CheckBoxCompatibile.Text)
            LabelDataDiagnosi.Text = systemDB.VociLingua(9999, LabelDataDiagnosi.Text)
            LabelDataComunicazione.Text = systemDB.VociLingua(9999, LabelDataComunicazione.Text)
            LabelDataInizio.Text = systemDB.VociLingua(9999, LabelDataInizio.Text)
            LabelDataFine.Text = systemDB.VociLingua(9999, LabelDataFine.Text)
            LabelEtaInizio.Text = systemDB.VociLingua(9999, LabelEtaInizio.Text)
            LabelDose.Text = systemDB.VociLingua(9999, LabelDose.Text)
            LabelDurataAnni.Text = systemDB.VociLingua(9999, LabelDurataAnni.Text)
            LabelTerapia1.Text = systemDB.VociLingua(9999, LabelTerapia1.Text)
            LabelTerapia2.Text = systemDB.VociLingua(9999, LabelTerapia2.Text)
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
        Dim rec As New Record_Lav_AnamPatRem
        Dim ret As Int32
        Try
            eliminaSpazi(Panel1)
            troncaTesti(Panel1)
            ' The record starts from its reset state. Empty boxes, unticked dates and unchecked
            ' flags are never assigned and keep that state.
            rec.Reset(True)
            rec.codice = Me.codice
            rec.codLav = Me.codiceLavoratore
            ' The combo's text is taken as typed, so a pathology not in the list is saved as well.
            If ComboBoxPatologia.Text <> "" Then rec.patologia = ComboBoxPatologia.Text
            If CheckBoxInAtto.Checked Then rec.inAtto = "S"
            If CheckBoxCompatibile.Checked Then rec.compatibile = "S"
            ' A date is stored only when its picker is ticked, and Value.Date drops the time of
            ' day.
            If DateTimePickerDataDiagnosi.Checked Then rec.dataDiagnosi = DateTimePickerDataDiagnosi.Value.Date
            If DateTimePickerDataComunicazione.Checked Then rec.dataComunicazione = DateTimePickerDataComunicazione.Value.Date
            If DateTimePickerDataInizio.Checked Then rec.dataInizio = DateTimePickerDataInizio.Value.Date
            If DateTimePickerDataFine.Checked Then rec.dataFine = DateTimePickerDataFine.Value.Date
            ' Decimals pass IsNumeric and are rounded by CInt, so "2.6" gives 3. A number beyond
            ' Int32 makes CInt throw, and the Catch ends the save with nothing written.
            If IsNumeric(TextBoxEtaInizio.Text) Then rec.etaInizio = CInt(TextBoxEtaInizio.Text)
            If IsNumeric(TextBoxDose.Text) Then rec.dose = CInt(TextBoxDose.Text)
            If IsNumeric(TextBoxDurataAnni.Text) Then rec.durataAnni = CInt(TextBoxDurataAnni.Text)
            If TextBoxTerapia1.Text <> "" Then rec.terapia1 = TextBoxTerapia1.Text
            If TextBoxTerapia2.Text <> "" Then rec.terapia2 = TextBoxTerapia2.Text
            If TextBoxCommenti.Text <> "" Then rec.commenti = TextBoxCommenti.Text
            ' For a copy this is the template's active state, since Carica set _recordAttivo from
            ' it.
            If _recordAttivo Then rec.attivo = "S" Else rec.attivo = "N"
            rec.mod_data = Now.Date
            rec.mod_user = actUser.CF
            ' On failed validation nothing is saved, and the card stays in edit with _modificato
            ' True.
            If rec.DatiValidi(True) Then
                ' Worker records are never updated in place: a save always inserts.
                If Me.codice = 0 Then ret = archivioDB.Table_LavAnamPatRem_Insert(rec, True)
                ' ret remains 0 unless an insert ran and returned a code, so any other path
                ' reports the error.
                If ret <= 0 Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If
                ' The new code makes the following Aggiorna open the saved record read-only, which
                ' clears _modificato.
                Me.codice = ret
                Me.codiceModello = 0
                ' "Modifica": the replaced record is switched off only after the insert succeeded.
                If _codiceDaSostituire <> 0 Then
                    archivioDB.Ri_Dis_Attiva("L_AnamPatRem", _codiceDaSostituire, "N", True)
                    _codiceDaSostituire = 0
                End If
                Me.Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        ' Always True in edit, so the question always appears. Yes reloads from the same codes, so
        ' a new record or copy returns to its blank or template state and stays in edit.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Me.Aggiorna()
            End If
        End If
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Only the fields are cleared; codice, codiceModello and _codiceDaSostituire stay as they
        ' were.
        Reset()
    End Sub

    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        ' Enabled only in readOnly, where no change is pending, so the Close below does not
        ' prompt.
        If _codPrev > 0 Then
            ApriScheda("L_AnamPatRem", _codPrev, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        If _codNext > 0 Then
            ApriScheda("L_AnamPatRem", _codNext, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        ' A successful save ends in Aggiorna, which leaves _modificato False. After a failed or
        ' invalid save the card stays open.
        SalvaToolStripButton_Click(sender, e)
        If Not _modificato Then Me.Close()
    End Sub
#End Region

#Region "*** Procedure per la gestione del Menù"
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' The current record becomes the template of the new one and stays active.
        Me.codiceModello = Me.codice
        Me.codice = 0
        ' With codice 0 and codiceModello set, Aggiorna loads a copy of this record in edit mode.
        Me.Aggiorna()
    End Sub

    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        ' A new version: copied into a new record, and this one is deactivated on save.
        Me.codiceModello = Me.codice
        ' Kept until a save succeeds, so Annulla or Reset before saving still leaves the
        ' replacement pending.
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
            ' The same rule Aggiorna applies to the menu items, checked again here.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            ' A non-positive return leaves the card untouched, with no message.
            If archivioDB.Ri_Dis_Attiva("L_AnamPatRem", Me.codice, newStato, True) > 0 Then Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub

    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        ' Ignored when no worker code is set.
        If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
    End Sub

    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        ' Reachable only in readOnly, so codice belongs to an opened record.
        archivioDB.ShowControlloInfo("L_AnamPatRem", Me.codice)
    End Sub
#End Region

    Private Sub Reset()
        ComboBoxPatologia.Text = ""
        CheckBoxInAtto.Checked = False
        CheckBoxCompatibile.Checked = False
        ' The Value is set to today before unticking, so ticking a cleared date starts from today.
        DateTimePickerDataDiagnosi.Value = Now.Date
        DateTimePickerDataDiagnosi.Checked = False
        DateTimePickerDataComunicazione.Value = Now.Date
        DateTimePickerDataComunicazione.Checked = False
        DateTimePickerDataInizio.Value = Now.Date
        DateTimePickerDataInizio.Checked = False
        DateTimePickerDataFine.Value = Now.Date
        DateTimePickerDataFine.Checked = False
        TextBoxEtaInizio.Text = ""
        TextBoxDose.Text = ""
        TextBoxDurataAnni.Text = ""
        TextBoxTerapia1.Text = ""
        TextBoxTerapia2.Text = ""
        TextBoxCommenti.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the stored record with the given code, either the card's own record or a template,
    ''' into the fields. It also overwrites codiceLavoratore and _recordAttivo.
    ''' </summary>
    Private Sub Carica(ByVal codice As Int32)
        Dim rec As Record_Lav_AnamPatRem
        Try
            rec = archivioDB.Table_LavAnamPatRem_Get(codice, True)
            ' Anything other than "S" is shown as removed.
            _recordAttivo = (rec.attivo = "S")
            Me.codiceLavoratore = rec.codLav
            ComboBoxPatologia.Text = Testo(rec.patologia)
            CheckBoxInAtto.Checked = (rec.inAtto = "S")
            CheckBoxCompatibile.Checked = (rec.compatibile = "S")
            ' #1/1/1900# marks a missing date. The picker is then unticked and keeps its previous
            ' Value, which the save ignores while unticked.
            If rec.dataDiagnosi <> #1/1/1900# Then DateTimePickerDataDiagnosi.Value = rec.dataDiagnosi
            DateTimePickerDataDiagnosi.Checked = (rec.dataDiagnosi <> #1/1/1900#)
            If rec.dataComunicazione <> #1/1/1900# Then DateTimePickerDataComunicazione.Value = rec.dataComunicazione
            DateTimePickerDataComunicazione.Checked = (rec.dataComunicazione <> #1/1/1900#)
            If rec.dataInizio <> #1/1/1900# Then DateTimePickerDataInizio.Value = rec.dataInizio
            DateTimePickerDataInizio.Checked = (rec.dataInizio <> #1/1/1900#)
            If rec.dataFine <> #1/1/1900# Then DateTimePickerDataFine.Value = rec.dataFine
            DateTimePickerDataFine.Checked = (rec.dataFine <> #1/1/1900#)
            ' Numero turns the -99 sentinel into an empty box.
            TextBoxEtaInizio.Text = Numero(rec.etaInizio)
            TextBoxDose.Text = Numero(rec.dose)
            TextBoxDurataAnni.Text = Numero(rec.durataAnni)
            TextBoxTerapia1.Text = Testo(rec.terapia1)
            TextBoxTerapia2.Text = Testo(rec.terapia2)
            TextBoxCommenti.Text = Testo(rec.commenti)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The combo list offers the pathologies already entered in the archive.
    ''' </summary>
    Private Sub CaricaListe()
        ' Cleared first, so each refresh rebuilds the list instead of appending to it.
        ComboBoxPatologia.Items.Clear()
        For Each riga As DataRow In archivioDB.GetDataTable("ListaAnamPat_Patologie").Rows
            ' DBNull rows are skipped; the other values are added as text in the order the table
            ' returns them.
            If Not IsDBNull(riga("Patologia")) Then ComboBoxPatologia.Items.Add(riga("Patologia").ToString)
        Next
    End Sub

    ''' <summary>
    ''' "@@@@@" (value not set) shows as an empty box.
    ''' </summary>
    Private Function Testo(ByVal valore As String) As String
        ' Only the exact sentinel becomes empty; any other value passes through unchanged.
        If valore = "@@@@@" Then Return ""
        Return valore
    End Function

    ''' <summary>
    ''' -99 (number not set) shows as an empty box.
    ''' </summary>
    Private Function Numero(ByVal valore As Integer) As String
        ' Example: 0 shows as "0"; only -99 shows as an empty box.
        If valore = -99 Then Return ""
        Return valore.ToString
    End Function

End Class
