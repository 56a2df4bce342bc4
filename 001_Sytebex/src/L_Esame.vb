Option Strict On
Option Explicit On

''' <summary>
''' The record card for one instrumental or laboratory exam of a worker. Set codice to open a record, or leave it 0 with
''' codiceModello or codiceLavoratore set to create one. Modelled on L_Allegato.
''' </summary>
Public Class L_Esame
    ''' <summary>Codice del record visualizzato (0 = nuovo)</summary>
    Public codice As Int32 = 0
    ''' <summary>Codice del lavoratore al quale è associato il record</summary>
    Public codiceLavoratore As Int32 = 0
    ''' <summary>Record da usare come modello per un nuovo documento</summary>
    Public codiceModello As Int32 = 0
    ''' <summary>
    ''' Set by "Modifica" and cleared once the replacing record has been inserted and the old one
    ''' deactivated.
    ''' </summary>
    Private _codiceDaSostituire As Int32 = 0
    ''' <summary>
    ''' Neighbouring records of the same card type, filled only for saved records. 0 means none, and
    ''' the navigation buttons then beep.
    ''' </summary>
    Private _codPrev As Int32 = 0, _codNext As Int32 = 0
    Private _stato As String = ""
    Private _editabile As Boolean = False
    ''' <summary>
    ''' True throughout edit. It drives the prompts on close and cancel and the close in "save and
    ''' exit".
    ''' </summary>
    Private _modificato As Boolean = False
    ' True until a loaded record says otherwise: a blank new record is active.
    Private _recordAttivo As Boolean = True
    ' Detail rows of the exam (L_EsameZoom), saved with it.
    Private _elencoZoom As New List(Of Record_Lav_Esami_Zoom)
    ''' <summary>
    ''' Builds a new array on every access, in screen order: index 0 is TextBoxRisultato_1 and index
    ''' 4 is TextBoxRisultato_5. The loops over 0 to 4 depend on these five boxes.
    ''' </summary>
    Private ReadOnly Property _risultato As TextBox()
        Get
            Return New TextBox() {TextBoxRisultato_1, TextBoxRisultato_2, TextBoxRisultato_3, TextBoxRisultato_4, TextBoxRisultato_5}
        End Get
    End Property
    ''' <summary>
    ''' Three boxes, index 0 to 2. The loops over conclusions depend on this count.
    ''' </summary>
    Private ReadOnly Property _conclusioni As TextBox()
        Get
            Return New TextBox() {TextBoxConclusioni_1, TextBoxConclusioni_2, TextBoxConclusioni_3}
        End Get
    End Property

    Public Sub Aggiorna()
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            ' The bar advances once before loading and once after. The Finally always switches it
            ' off.
            MainMenu.ProgressBar_Incrementa()
            _codPrev = 0
            _codNext = 0
            ' With codice 0 the card prepares a new record in edit, blank or copied from
            ' codiceModello. Otherwise it loads codice read-only.
            If Me.codice = 0 Then
                _editabile = True
                If Me.codiceModello <> 0 Then
                    ' Carica also replaces codiceLavoratore, _recordAttivo and the detail rows
                    ' with those of the template.
                    Carica(Me.codiceModello)
                Else
                    _recordAttivo = True
                    Reset()
                End If
                CambiaStato("edit")
            Else
                _editabile = False
                Carica(Me.codice)
                ' Neighbours are looked up only for saved records, since the navigation buttons
                ' are disabled in edit.
                CalcolaCodiciAdiacenti("L_Esame", codiceLavoratore, codice, _codPrev, _codNext)
                CambiaStato("readOnly")
            End If
            ' LeggiLabel resets the title, so the worker name and the removed marker have to be
            ' appended after it.
            LeggiLabel()
            Me.Text &= " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            If Not _recordAttivo Then
                Me.Text &= " - " & systemDB(9999, "RIMOSSO")
            End If
            ' Overrides the enabling just done by CambiaStato for plain users.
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

    Private Sub L_Esame_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close during edit asks first. No cancels the close.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub L_Esame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)
            Me.Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_Esame_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            ' Every switch below is derived from this flag: read-only enables browsing and record
            ' commands, edit enables save, cancel and reset.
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
            ' Remove only for active records and restore only for removed ones, both off in edit.
            mnuDocumento_Rimuovi.Enabled = (Not modifica) And _recordAttivo
            mnuDocumento_Ripristina.Enabled = (Not modifica) And Not _recordAttivo
            mnuControllo.Enabled = Not modifica
            abilitaOggetti(Panel1, modifica, False)
            ' The detail can be looked at while read-only, so its button stays enabled.
            ButtonZoom.Enabled = True
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LeggiLabel()
        Try
            ' Date and type are highlighted as mandatory only while a new record is being written.
            If _editabile Then
                LabelData.ForeColor = coloreCampoObbligatorio
                LabelTipo.ForeColor = coloreCampoObbligatorio
            Else
                LabelData.ForeColor = SystemColors.ControlText
                LabelTipo.ForeColor = SystemColors.ControlText
            End If
            ' The title is rebuilt here, and Aggiorna appends to it afterwards.
            Me.Text = systemDB(9999, "Esame")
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
            LabelData.Text = systemDB(3057, LabelData.Text)
            LabelTipo.Text = systemDB(9999, LabelTipo.Text)
            ButtonZoom.Text = systemDB(9999, ButtonZoom.Text)
            LabelNumAllegato.Text = systemDB(9999, LabelNumAllegato.Text)
            CheckBoxPrestExt.Text = systemDB(9999, CheckBoxPrestExt.Text)
            LabelRisultato_1.Text = systemDB(9999, LabelRisultato_1.Text)
            LabelRisultato_2.Text = systemDB(9999, LabelRisultato_2.Text)
            LabelRisultato_3.Text = systemDB(9999, LabelRisultato_3.Text)
            LabelRisultato_4.Text = systemDB(9999, LabelRisultato_4.Text)
            LabelRisultato_5.Text = systemDB(9999, LabelRisultato_5.Text)
            LabelUM.Text = systemDB(9999, LabelUM.Text)
            CheckBoxNellaNorma.Text = systemDB(5637, CheckBoxNellaNorma.Text)
            CheckBoxCompatibile.Text = systemDB(9999, CheckBoxCompatibile.Text)
            LabelConclusioni_1.Text = systemDB(9999, LabelConclusioni_1.Text)
            LabelCommenti.Text = systemDB(3216, LabelCommenti.Text)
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
            ' Only a successful save reloads the card read-only. On failure it stays in edit with
            ' the fields as typed.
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
        Dim rec As New Record_Lav_Esami
        Dim ret As Int32 = 0
        ' Texts are trimmed and truncated in place before being copied into the record.
        eliminaSpazi(Panel1)
        troncaTesti(Panel1)
        ' Starts from reset values. Every field below is copied only when the form holds a value,
        ' so empty boxes and unchecked flags keep the defaults.
        rec.Reset(True)
        rec.codice = Me.codice
        rec.codLav = Me.codiceLavoratore
        If DateTimePickerData.Checked Then rec.data = DateTimePickerData.Value.Date
        If TextBoxTipo.Text <> "" Then rec.tipo = TextBoxTipo.Text
        If TextBoxNumAllegato.Text <> "" Then rec.numAllegato = TextBoxNumAllegato.Text
        ' Flags are written only as "S". An unchecked box keeps the value Reset(True) gave the
        ' field.
        If CheckBoxPrestExt.Checked Then rec.prestExt = "S"
        For i As Integer = 0 To 4
            ' A box whose text is not numeric, empty for example, leaves that result at its reset
            ' value instead of failing the save.
            If IsNumeric(_risultato(i).Text) Then rec.risultato(i) = CDbl(_risultato(i).Text)
        Next
        If TextBoxUM.Text <> "" Then rec.um = TextBoxUM.Text
        If CheckBoxCompatibile.Checked Then rec.compatibile = "S"
        If CheckBoxNellaNorma.Checked Then rec.nellaNorma = "S"
        For i As Integer = 0 To 2
            If _conclusioni(i).Text <> "" Then rec.conclusioni(i) = _conclusioni(i).Text
        Next
        If TextBoxCommenti.Text <> "" Then rec.commenti = TextBoxCommenti.Text
        ' A separate copy of the list, so that later changes to _elencoZoom, such as Reset
        ' clearing it, do not alter the record being saved.
        rec.elencoZoom = New List(Of Record_Lav_Esami_Zoom)(_elencoZoom)
        If _recordAttivo Then
            rec.attivo = "S"
        Else
            rec.attivo = "N"
        End If
        rec.mod_data = Now.Date
        rec.mod_user = actUser.CF
        ' Invalid data return False before anything is written, so codice and the pending
        ' replacement are untouched.
        If Not rec.DatiValidi(True) Then Return False
        ' Save is enabled only in edit, which Aggiorna enters only with codice 0. With any other
        ' codice, ret stays 0 and the error branch runs.
        If Me.codice = 0 Then ret = archivioDB.Table_LavEsami_Insert(rec, True)
        If ret <= 0 Then
            Messaggio(TipoMsg.Exclamation, systemDB(2084, "Errore. Documento non salvato"))
            Return False
        End If
        ' The inserted code becomes current. Clearing codiceModello makes the next Aggiorna open
        ' the saved record instead of copying the template again.
        Me.codice = ret
        Me.codiceModello = 0
        ' The old version is switched off only after its replacement exists, so a failed insert
        ' never leaves the worker without the record.
        If _codiceDaSostituire <> 0 Then
            archivioDB.Ri_Dis_Attiva("L_Esame", _codiceDaSostituire, "N", True)
            _codiceDaSostituire = 0
        End If
        Return True
    End Function

    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        ' Cancelling rebuilds the card from the public codes only after a confirmed Yes.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Me.Aggiorna()
            End If
        End If
    End Sub

    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Besides the fields, Reset also empties the detail rows, but it keeps _recordAttivo, the
        ' worker and any pending replacement.
        Reset()
    End Sub

    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        ' Opens the neighbour in a new card and closes this one. This works only in readOnly, so
        ' no prompt appears.
        If _codPrev > 0 Then
            ApriScheda("L_Esame", _codPrev, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        If _codNext > 0 Then
            ApriScheda("L_Esame", _codNext, 0, 0, "")
            Me.Close()
        Else
            Beep()
        End If
    End Sub

    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        SalvaToolStripButton_Click(sender, e)
        ' Closes only when the save returned to readOnly. A failed save leaves _modificato True
        ' and the form open.
        If Not _modificato Then Me.Close()
    End Sub
#End Region

#Region "*** Procedure per la gestione del Menu"
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' The current exam, with its detail rows, becomes the template of a new record. This one
        ' is left unchanged and active.
        Me.codiceModello = Me.codice
        Me.codice = 0
        Me.Aggiorna()
    End Sub

    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        ' The record is copied into a new one; on save this one is deactivated.
        Me.codiceModello = Me.codice
        ' Remembered so that Salva deactivates this record after its copy is inserted.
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

    Private Sub CambiaAttivo(ByVal stato As String)
        Try
            ' The same user-type check as in Aggiorna is repeated, so the change is refused even
            ' if this handler is reached.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then 'Utente
                Messaggio(TipoMsg.Exclamation, systemDB(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            ' The card is reloaded only when the activation call reports a change, so the title
            ' marker and the menu items follow the new state.
            If archivioDB.Ri_Dis_Attiva("L_Esame", Me.codice, stato, True) > 0 Then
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
        ' Nothing happens while no worker is set.
        If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
    End Sub

    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        ' Shows the control information for the current code, which is 0 for an unsaved record.
        archivioDB.ShowControlloInfo("L_Esame", Me.codice)
    End Sub
#End Region

    Private Sub Reset()
        Try
            ' A blank exam is dated today with the date box checked.
            ImpostaData(DateTimePickerData, Now.Date)
            TextBoxTipo.Text = ""
            TextBoxNumAllegato.Text = ""
            CheckBoxPrestExt.Checked = False
            For i As Integer = 0 To 4
                _risultato(i).Text = ""
            Next
            TextBoxUM.Text = ""
            CheckBoxCompatibile.Checked = False
            CheckBoxNellaNorma.Checked = False
            For i As Integer = 0 To 2
                _conclusioni(i).Text = ""
            Next
            TextBoxCommenti.Text = ""
            ' Clearing the detail rows keeps a blank exam from being saved with the rows of the
            ' record shown before.
            _elencoZoom.Clear()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub Carica(ByVal codice As Int32)
        Dim rec As New Record_Lav_Esami
        Try
            ' If loading throws, the exception is shown and the fields keep their previous
            ' contents.
            rec = archivioDB.Table_LavEsami_Get(codice, True)
            _recordAttivo = (rec.attivo = "S")
            ' The worker comes from the loaded record and overrides the value set by the caller.
            Me.codiceLavoratore = rec.codLav
            ' A missing date, 1/1/1900, leaves the box unchecked.
            ImpostaData(DateTimePickerData, rec.data)
            ' Testo turns the stored empty marker into an empty box.
            TextBoxTipo.Text = Testo(rec.tipo)
            TextBoxNumAllegato.Text = Testo(rec.numAllegato)
            CheckBoxPrestExt.Checked = (rec.prestExt = "S")
            For i As Integer = 0 To 4
                ' -99.99 marks a result not given.
                _risultato(i).Text = If(rec.risultato(i) = -99.99, "", rec.risultato(i).ToString)
            Next
            TextBoxUM.Text = Testo(rec.um)
            CheckBoxCompatibile.Checked = (rec.compatibile = "S")
            CheckBoxNellaNorma.Checked = (rec.nellaNorma = "S")
            For i As Integer = 0 To 2
                _conclusioni(i).Text = Testo(rec.conclusioni(i))
            Next
            TextBoxCommenti.Text = Testo(rec.commenti)
            ' The detail rows (zoom) go with the exam; a copy keeps them on the new record.
            _elencoZoom = New List(Of Record_Lav_Esami_Zoom)(rec.elencoZoom)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonLookupTipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupTipo.Click
        Dim res As resCascata
        Try
            ' Only a result with esito 0 replaces the type. Any other outcome leaves the text as
            ' it was.
            res = goCascata(TipoCascata.L, "", "4700", False)
            If res.esito = 0 Then TextBoxTipo.Text = res.testo
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the detail of the exam (audiometry etc.) for the exam types that have one. The detail
    ''' is edited in memory and written with the exam on save.
    ''' </summary>
    Private Sub ButtonZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZoom.Click
        Dim finestra As L_EsameZoom
        Dim zoom As New Record_Lav_Esami_Zoom
        Try
            ' The detail type is chosen from the trimmed exam type text. 0 means this type has no
            ' detail, so the button just beeps.
            Dim tipoZoom As Short = systemDB.getTipoZoom(TextBoxTipo.Text.Trim)
            If tipoZoom = 0 Then
                Beep()
                Exit Sub
            End If
            ' Only the first detail row is used, and it is reused only when it matches the current
            ' type. For example, a stored row of type 1 with the type text now giving 2 opens a
            ' fresh row of type 2, which replaces the old one if saved.
            If _elencoZoom.Count > 0 AndAlso _elencoZoom(0).tipoZoom = tipoZoom Then
                zoom = _elencoZoom(0)
            Else
                zoom.Reset(True)
                zoom.tipoZoom = tipoZoom
                ' For a new exam this is 0, because the exam code exists only after the insert.
                zoom.codEsame = Me.codice
            End If
            finestra = New L_EsameZoom
            ' In readOnly the detail opens for viewing only, and the condition below then discards
            ' whatever the window returns.
            finestra.editabile = (_stato = "edit")
            finestra.etichetta = Me.Text
            finestra.actZoom = zoom
            finestra.ShowDialog(Me)
            ' The list is replaced with the single returned row only when editing was allowed and
            ' the window reports a save. It is written to the database with the exam in Salva.
            If finestra.editabile And finestra.salvato Then
                _elencoZoom.Clear()
                _elencoZoom.Add(finestra.actZoom)
            End If
            ' The dialog is disposed only after actZoom has been read. A form shown with
            ' ShowDialog is not disposed when it closes.
            finestra.Dispose()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Shared Function Testo(ByVal s As String) As String
        ' This value is treated as "no text", and any other string is returned as it is.
        If s = "@@@@@" Then Return ""
        Return s
    End Function

    ''' <summary>1/1/1900 marks a date not given: the box is then left unchecked.</summary>
    Private Shared Sub ImpostaData(ByVal dtp As DateTimePicker, ByVal d As Date)
        ' Today is shown when the date is missing so the picker holds a valid value. The unchecked
        ' box is what marks the date as absent.
        dtp.Value = If(d = #1/1/1900#, Now.Date, d)
        dtp.Checked = (d <> #1/1/1900#)
    End Sub
End Class
