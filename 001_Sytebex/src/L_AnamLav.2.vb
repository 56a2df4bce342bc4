' Handles the L_AnamLav form: switching between read-only and edit, translating its texts, saving
' the record, the toolbar and menu commands, and filling the exam protocol from the item chosen in
' ComboBoxMansione. Most commands change codice (0 means a new, unsaved record), codiceModello or
' _codiceDaSostituire and then call Aggiorna to reload the form. CambiaStato sets which controls
' are enabled and sets _modificato, which FormClosing and Annulla read to decide whether to ask
' before discarding changes. Saving copies the panel into a Record_Lav_AnamLav, validates it,
' inserts it, and may deactivate the record it replaces. The protocol is twelve paired slots (exam
' text and months); in Record_Ditte_Mansioni, "@@@@@" and -99 mark unused slots.
Imports Microsoft.VisualBasic.ApplicationServices
Imports GestioneDB
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports VB = Microsoft.VisualBasic

Partial Public Class L_AnamLav
    Inherits System.Windows.Forms.Form

#Region "sub e function"
    ''' <summary>
    ''' Fills the twelve exam/month slots and the risk list from the record of the item chosen in
    ''' ComboBoxMansione. Once any item is selected, the protocol is cleared first. So an entry
    ''' whose value is 0 or less leaves an empty protocol rather than the previous one. With no
    ''' selection (index -1) nothing is touched.
    ''' </summary>
    Private Sub RiempoComboSubMansione()
        Dim codMansione As Integer = 0
        Dim recMansione As Record_Ditte_Mansioni = Nothing

        Try
            If ComboBoxMansione.SelectedIndex >= 0 Then
                ' A value of 0 or less leaves codMansione at 0, which skips the load below but not
                ' the reset.
                If CInt(ComboBoxMansione.SelectedValue) > 0 Then
                    codMansione = CInt(ComboBoxMansione.SelectedValue)
                End If

                ' reset del protocollo
                resetProtocollo()

                If codMansione > 0 Then
                    recMansione = archivioDB.Table_DitteMansioni_Get(codMansione, True)

                    ' "@@@@@" marks an unused exam slot in the record, and such slots keep the
                    ' empty text set by resetProtocollo. For example, if esami(2) is "@@@@@",
                    ' TextBoxEsame3 stays "". Slot i always goes to box i+1.
                    If recMansione.esami(0) <> "@@@@@" Then TextBoxEsame1.Text = recMansione.esami(0)
                    If recMansione.esami(1) <> "@@@@@" Then TextBoxEsame2.Text = recMansione.esami(1)
                    If recMansione.esami(2) <> "@@@@@" Then TextBoxEsame3.Text = recMansione.esami(2)
                    If recMansione.esami(3) <> "@@@@@" Then TextBoxEsame4.Text = recMansione.esami(3)
                    If recMansione.esami(4) <> "@@@@@" Then TextBoxEsame5.Text = recMansione.esami(4)
                    If recMansione.esami(5) <> "@@@@@" Then TextBoxEsame6.Text = recMansione.esami(5)
                    If recMansione.esami(6) <> "@@@@@" Then TextBoxEsame7.Text = recMansione.esami(6)
                    If recMansione.esami(7) <> "@@@@@" Then TextBoxEsame8.Text = recMansione.esami(7)
                    If recMansione.esami(8) <> "@@@@@" Then TextBoxEsame9.Text = recMansione.esami(8)
                    If recMansione.esami(9) <> "@@@@@" Then TextBoxEsame10.Text = recMansione.esami(9)
                    If recMansione.esami(10) <> "@@@@@" Then TextBoxEsame11.Text = recMansione.esami(10)
                    If recMansione.esami(11) <> "@@@@@" Then TextBoxEsame12.Text = recMansione.esami(11)

                    ' -99 marks an unused period. Otherwise the number of months is written as
                    ' text, so periodi(0) = 12 puts "12" in MaskedTextBoxMesi1.
                    If recMansione.periodi(0) <> -99 Then MaskedTextBoxMesi1.Text = recMansione.periodi(0).ToString
                    If recMansione.periodi(1) <> -99 Then MaskedTextBoxMesi2.Text = recMansione.periodi(1).ToString
                    If recMansione.periodi(2) <> -99 Then MaskedTextBoxMesi3.Text = recMansione.periodi(2).ToString
                    If recMansione.periodi(3) <> -99 Then MaskedTextBoxMesi4.Text = recMansione.periodi(3).ToString
                    If recMansione.periodi(4) <> -99 Then MaskedTextBoxMesi5.Text = recMansione.periodi(4).ToString
                    If recMansione.periodi(5) <> -99 Then MaskedTextBoxMesi6.Text = recMansione.periodi(5).ToString
                    If recMansione.periodi(6) <> -99 Then MaskedTextBoxMesi7.Text = recMansione.periodi(6).ToString
                    If recMansione.periodi(7) <> -99 Then MaskedTextBoxMesi8.Text = recMansione.periodi(7).ToString
                    If recMansione.periodi(8) <> -99 Then MaskedTextBoxMesi9.Text = recMansione.periodi(8).ToString
                    If recMansione.periodi(9) <> -99 Then MaskedTextBoxMesi10.Text = recMansione.periodi(9).ToString
                    If recMansione.periodi(10) <> -99 Then MaskedTextBoxMesi11.Text = recMansione.periodi(10).ToString
                    If recMansione.periodi(11) <> -99 Then MaskedTextBoxMesi12.Text = recMansione.periodi(11).ToString


                    ' att 3312
                    _elencoRischi = recMansione.elencoRischi

                    '------------------------------
                    ' att 3312
                    ' reset del _codEsame
                    For i As Integer = 0 To 11
                        ' The risk list now comes from the loaded record. The twelve exam codes
                        ' are cleared again before CaricaGriglia redraws the grid from this new
                        ' state.
                        _codiceEsame(i) = ""
                    Next

                    CaricaGriglia()
                    ' FINE MODIFICA att. 3312
                End If
            End If


        Catch ex As Exception
            ' Any exception is only reported. Slots already filled before the failure stay on
            ' screen.
            ExceptionMessage(ex)
        End Try

    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' Closing is cancelled only when _modificato is set (CambiaStato("edit") sets it) and the user
    ''' answers No to discarding the changes. In every other case the form closes.
    ''' </summary>
    Private Sub L_AnamLav_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'salvataggio
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            Else

            End If
        Else

        End If
    End Sub
    Private Sub L_AnamLav_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'colora del colore del form
            ColoraForm(Me)

            ' The group label and combo are shown only when the custom permission "gruppiLav" is
            ' granted. This is set before Aggiorna runs, so the data loads with the final
            ' visibility already in place.
            _flagGruppi = VersioniCustom.CustPermesso("gruppiLav")

            '--------------------------------------------------------------
            LabelGruppo.Visible = _flagGruppi
            ComboBoxGruppo.Visible = _flagGruppi
            '-------------------------------------------------

            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reapplies the same colouring as Load each time the size changes.
    ''' </summary>
    Private Sub L_AnamLav_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'colora del colore del form
        ColoraForm(Me)

    End Sub
    ''' <summary>
    ''' Switches the form between "readOnly" and "edit". Any other string is stored in _stato but
    ''' changes no control. The exam-box lock further down still applies in every case.
    ''' </summary>
    Private Sub CambiaStato(ByVal newStato As String)
        Try

            _stato = newStato
            Select Case _stato
                Case "readOnly"
                    'disabilito tutto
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
                    ' Exactly one of Rimuovi/Ripristina is enabled, depending on whether the
                    ' loaded record is active.
                    mnuDocumento_Rimuovi.Enabled = _recordAttivo
                    mnuDocumento_Ripristina.Enabled = Not _recordAttivo
                    mnuControllo.Enabled = True

                    ' Runs before the three buttons below are set, so in read-only mode those
                    ' buttons end up enabled whatever this call does to them.
                    abilitaOggetti(Panel1, False, False)

                    'send document via email
                    ButtonApriDitta.Enabled = True
                    ButtonApri.Enabled = True
                    ButtonSendMail.Enabled = True

                Case "edit"
                    ' Entering edit marks the form as modified. From then on, closing or Annulla
                    ' will ask for confirmation even if no field is changed.
                    _modificato = True

                    ' Refresh and previous/next are disabled while editing, so the toolbar cannot
                    ' reload or switch the record until Salva or Annulla.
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
                    mnuControllo.Enabled = False

                    ' ButtonApriDitta and ButtonApri are not set in this branch and keep whatever
                    ' state this call leaves them in.
                    abilitaOggetti(Panel1, True, False)


                    'send document via email
                    ButtonSendMail.Enabled = False


            End Select


            ' When the system parameter SysBloccaMenuCascata is "S", the twelve exam boxes are
            ' disabled in every state. This runs after the state-specific enabling above, so it
            ' overrides it, and their contents then come only from code such as
            ' RiempoComboSubMansione.
            If systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then

                '----------------------------------------------
                TextBoxEsame1.Enabled = False
                TextBoxEsame2.Enabled = False
                TextBoxEsame3.Enabled = False
                TextBoxEsame4.Enabled = False
                TextBoxEsame5.Enabled = False
                TextBoxEsame6.Enabled = False
                TextBoxEsame7.Enabled = False
                TextBoxEsame8.Enabled = False
                TextBoxEsame9.Enabled = False
                TextBoxEsame10.Enabled = False
                TextBoxEsame11.Enabled = False
                TextBoxEsame12.Enabled = False

            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Colours the three mandatory labels when the form is editable and translates all visible
    ''' texts. Each VociLingua call takes a text id and a fallback. Most calls pass the control's
    ''' current text as the fallback, so an untranslated control keeps its designer text.
    ''' </summary>
    Private Sub LeggiLabel()
        Try

            If _editabile Then
                LabelDataInizio.ForeColor = coloreCampoObbligatorio
                LabelDitta.ForeColor = coloreCampoObbligatorio
                LabelMansione.ForeColor = coloreCampoObbligatorio
            Else
                LabelDataInizio.ForeColor = SystemColors.ControlText
                LabelDitta.ForeColor = SystemColors.ControlText
                LabelMansione.ForeColor = SystemColors.ControlText

            End If

            Me.Text = systemDB.VociLingua(1032, "Anamnesi lavorativa")

            mnuDocumento.Text = systemDB.VociLingua(5581, mnuDocumento.Text)
            mnuDocumento_Nuovo.Text = systemDB.VociLingua(3054, mnuDocumento_Nuovo.Text)     '   New
            mnuDocumento_Modifica.Text = systemDB.VociLingua(1070, mnuDocumento_Modifica.Text)     '   Duplica
            mnuDocumento_ApriLavoratore.Text = systemDB.VociLingua(9999, mnuDocumento_ApriLavoratore.Text)
            mnuDocumento_Rimuovi.Text = systemDB.VociLingua(1045, mnuDocumento_Rimuovi.Text)   'Rimuovi
            mnuDocumento_Ripristina.Text = systemDB.VociLingua(1046, mnuDocumento_Ripristina.Text)   'Ripristina
            mnuDocumento_Esci.Text = systemDB.VociLingua(3634, mnuDocumento_Esci.Text)   'Esci
            mnuControllo.Text = systemDB.VociLingua(3071, mnuControllo.Text)   'Info

            AggiornaToolStripButton.Text = systemDB.VociLingua(5563, AggiornaToolStripButton.Text)   'Aggiorna
            PrecedenteToolStripButton.Text = systemDB.VociLingua(9999, PrecedenteToolStripButton.Text)   ' Precedente
            SuccessivoToolStripButton.Text = systemDB.VociLingua(9999, SuccessivoToolStripButton.Text)   'Successivo
            SalvaToolStripButton.Text = systemDB.VociLingua(3014, SalvaToolStripButton.Text)   'Salva
            SalvaEsciToolStripButton.Text = systemDB.VociLingua(9999, SalvaEsciToolStripButton.Text)   'Salva ed esci
            AnnullaToolStripButton.Text = systemDB.VociLingua(2031, AnnullaToolStripButton.Text)   'Annulla
            ResetToolStripButton.Text = systemDB.VociLingua(3684, ResetToolStripButton.Text)   'Reset

            ' The button text starts with the four-character prefix "... ". Substring(4) strips it
            ' before translating, and the prefix is added back afterwards, so repeated calls never
            ' stack it. Example: "... X" becomes "X", which is translated and then prefixed again.
            ' A text shorter than four characters makes Substring throw, and the Catch reports it.
            ButtonLookupMansioneProfiliRischio.Text = "... " & systemDB.VociLingua(9999, ButtonLookupMansioneProfiliRischio.Text.Substring(4))



            ButtonProtocolloStandard.Text = systemDB.VociLingua(9999, ButtonProtocolloStandard.Text)


            LabelDataInizio.Text = systemDB.VociLingua(9999, LabelDataInizio.Text)
            LabelDataFine.Text = systemDB.VociLingua(9999, LabelDataFine.Text)
            LabelDitta.Text = systemDB.VociLingua(9999, LabelDitta.Text)
            LabelSede.Text = systemDB.VociLingua(9999, LabelSede.Text)
            LabelPostazione.Text = systemDB.VociLingua(9999, LabelPostazione.Text)
            LabelResponsabile.Text = systemDB.VociLingua(9999, LabelResponsabile.Text)
            LabelEmail.Text = systemDB.VociLingua(9999, LabelEmail.Text)
            LabelGruppo.Text = systemDB.VociLingua(9999, LabelGruppo.Text)
            LabelContratto.Text = systemDB.VociLingua(9999, LabelContratto.Text)
            LabelOrario.Text = systemDB.VociLingua(9999, LabelOrario.Text)
            LabelMansione.Text = systemDB.VociLingua(9999, LabelMansione.Text)    '"Mansione"
            LabelMesi.Text = systemDB.VociLingua(9999, LabelMesi.Text)    'mesi
            LabelCommenti.Text = systemDB.VociLingua(9999, LabelCommenti.Text)

            GroupBoxRischi.Text = systemDB.VociLingua(9999, GroupBoxRischi.Text)
            GroupBoxProtocollo.Text = systemDB.VociLingua(9999, GroupBoxProtocollo.Text)
            CheckBoxAltraExp.Text = systemDB.VociLingua(5736, CheckBoxAltraExp.Text)

            'tool tip
            ToolTip1.SetToolTip(ButtonApriDitta, systemDB.VociLingua(9999, "Apri azienda"))
            ToolTip1.SetToolTip(ButtonAdd, systemDB.VociLingua(3054, "Nuovo"))
            ToolTip1.SetToolTip(ButtonApri, systemDB.VociLingua(5566, "Apri elemento"))
            ToolTip1.SetToolTip(ButtonElimina, systemDB.VociLingua(9999, "Elimina"))
            ToolTip1.SetToolTip(ButtonSendMail, systemDB.VociLingua(9999, "Invia email"))

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
#End Region

#Region "Toolbar"
    Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Aggiorna()
    End Sub
    ''' <summary>
    ''' Builds a Record_Lav_AnamLav from the panel and stops unless DatiValidi accepts it. For a new
    ''' record (codice 0) it inserts the record and adopts the returned key, then reloads the form
    ''' through Aggiorna.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click

        Dim recordLavoratore As New Record_Lav_AnamLav
        Dim output As Integer
        Dim dataCorrente As Date

        Try
            ' rimozione di spazi a inizio e fine stringa
            eliminaSpazi(Panel1)

            ' troncatura testi se maggiori del previsto
            troncaTesti(Panel1)

            ComboBoxMansione.Text = ComboBoxMansione.Text.Trim

            ' struttura che contiene i dati che verranno inseriti/aggiornati
            With recordLavoratore
                ' pulizia struttura recordLavoratore
                .Reset(True)

                ' immissione codice documento da modificare
                .codice = codice
                .codLav = codiceLavoratore

                ' dati generali
                ' controllo su data per evitare errore di conversione
                If IsDate(DateTimePickerDataInizio.Text) Then
                    ' Dates are assigned only when the text parses as a date. Otherwise the value
                    ' left by Reset(True) stays.
                    .inizio = CDate(DateTimePickerDataInizio.Text)
                End If
                If IsDate(MaskedTextBoxDataFine.Text) Then .fine = CDate(MaskedTextBoxDataFine.Text)
                .codDitta = CInt(ComboBoxDitta.SelectedValue)
                ' Empty text fields are skipped throughout, so the record keeps the defaults set
                ' by Reset(True) instead of empty strings.
                If TextBoxAltraDitta.Text <> "" Then
                    .descrDitta = TextBoxAltraDitta.Text
                End If

                If TextBoxSede.Text <> "" Then .sede = TextBoxSede.Text
                If TextBoxPostazione.Text <> "" Then .postazione = TextBoxPostazione.Text
                If TextBoxResponsabile.Text <> "" Then .responsabile = TextBoxResponsabile.Text
                If TextBoxEmail.Text <> "" Then .email = TextBoxEmail.Text
                .codGruppo = CInt(ComboBoxGruppo.SelectedValue)
                ' CShort narrows to a Short. A value outside its range raises an overflow, which
                ' ends the save in the Catch without writing anything.
                .codContratto = CShort(ComboBoxContratto.SelectedValue)
                .codOrario = CShort(ComboBoxOrario.SelectedValue)
                ' errore se la ditta selezionata ha una possibilita' maggiore rispetto ai campi indicati qui sotto
                If ComboBoxMansione.Text <> "" Then .mansione = ComboBoxMansione.Text
                If CheckBoxAltraExp.Checked Then .altraExp = "S"


                ' controllo per evitare memorizzazione testo "@@@@@" nel campo codEsame
                If TextBoxEsame1.Text <> "" Then .esami(0) = TextBoxEsame1.Text
                ' Each box i+1 fills slot i. A skipped slot keeps its Reset value.
                If TextBoxEsame2.Text <> "" Then .esami(1) = TextBoxEsame2.Text
                If TextBoxEsame3.Text <> "" Then .esami(2) = TextBoxEsame3.Text
                If TextBoxEsame4.Text <> "" Then .esami(3) = TextBoxEsame4.Text
                If TextBoxEsame5.Text <> "" Then .esami(4) = TextBoxEsame5.Text
                If TextBoxEsame6.Text <> "" Then .esami(5) = TextBoxEsame6.Text
                If TextBoxEsame7.Text <> "" Then .esami(6) = TextBoxEsame7.Text
                If TextBoxEsame8.Text <> "" Then .esami(7) = TextBoxEsame8.Text
                If TextBoxEsame9.Text <> "" Then .esami(8) = TextBoxEsame9.Text
                If TextBoxEsame10.Text <> "" Then .esami(9) = TextBoxEsame10.Text
                If TextBoxEsame11.Text <> "" Then .esami(10) = TextBoxEsame11.Text
                If TextBoxEsame12.Text <> "" Then .esami(11) = TextBoxEsame12.Text


                ' periodicita
                If IsNumeric(MaskedTextBoxMesi1.Text) Then .periodi(0) = CShort(MaskedTextBoxMesi1.Text)
                ' Non-numeric text, such as a blank mask, leaves the Reset value. A number beyond
                ' the Short range, for example 40000, makes CShort throw, and the whole save then
                ' ends in the Catch with nothing written.
                If IsNumeric(MaskedTextBoxMesi2.Text) Then .periodi(1) = CShort(MaskedTextBoxMesi2.Text)
                If IsNumeric(MaskedTextBoxMesi3.Text) Then .periodi(2) = CShort(MaskedTextBoxMesi3.Text)
                If IsNumeric(MaskedTextBoxMesi4.Text) Then .periodi(3) = CShort(MaskedTextBoxMesi4.Text)
                If IsNumeric(MaskedTextBoxMesi5.Text) Then .periodi(4) = CShort(MaskedTextBoxMesi5.Text)
                If IsNumeric(MaskedTextBoxMesi6.Text) Then .periodi(5) = CShort(MaskedTextBoxMesi6.Text)
                If IsNumeric(MaskedTextBoxMesi7.Text) Then .periodi(6) = CShort(MaskedTextBoxMesi7.Text)
                If IsNumeric(MaskedTextBoxMesi8.Text) Then .periodi(7) = CShort(MaskedTextBoxMesi8.Text)
                If IsNumeric(MaskedTextBoxMesi9.Text) Then .periodi(8) = CShort(MaskedTextBoxMesi9.Text)
                If IsNumeric(MaskedTextBoxMesi10.Text) Then .periodi(9) = CShort(MaskedTextBoxMesi10.Text)
                If IsNumeric(MaskedTextBoxMesi11.Text) Then .periodi(10) = CShort(MaskedTextBoxMesi11.Text)
                If IsNumeric(MaskedTextBoxMesi12.Text) Then .periodi(11) = CShort(MaskedTextBoxMesi12.Text)

                'commenti
                If TextBoxCommenti.Text <> "" Then .commenti = TextBoxCommenti.Text

                ' record attivo/disattivo
                If _recordAttivo Then
                    ' The active flag is written as "S"/"N", the same values passed to
                    ' Ri_Dis_Attiva by the menu commands.
                    .attivo = "S"
                Else
                    .attivo = "N"
                End If
                ' data e utente ultima modifica
                '------------------------------------------------
                dataCorrente = Now()
                ' Only the date part is stored, so several saves on the same day carry the same
                ' mod_data.
                .mod_data = dataCorrente.Date
                .mod_user = actUser.CF

                ' elenco rischi
                .elencoRischi = _elencoRischi

            End With

            ' Nothing is written unless the record passes DatiValidi. When it fails, the form is
            ' left exactly as it is.
            If recordLavoratore.DatiValidi(True, False) Then

                ' caso nuovo
                If codice = 0 Then
                    ' The insert runs only when codice is 0. Its return value is the new key, or a
                    ' negative number on failure.
                    output = archivioDB.Table_LavAnamLav_Insert(recordLavoratore, True, True)
                End If

                ' errore
                If output < 0 Then
                    ' On failure this exits before Aggiorna, so the entered values stay on screen
                    ' and can be saved again.
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If

                ' caso nuovo
                If codice = 0 Then
                    ' The saved record's key becomes the current codice, and the template code is
                    ' reset to 0.
                    codice = output
                    codiceModello = 0

                    ' controllo se si e' nel caso in cui stia duplicanto un esame e se il documento originale vada disabilitato
                    If _codiceDaSostituire <> 0 Then
                        ' _codiceDaSostituire is set by mnuDocumento_Modifica. The original record
                        ' is deactivated ("N") only after its replacement has been inserted. The
                        ' field is then cleared so a later save does not deactivate it again.
                        archivioDB.Ri_Dis_Attiva("L_AnamLav", _codiceDaSostituire, "N", True)
                        _codiceDaSostituire = 0
                    End If
                End If

                ' aggiornamento
                Aggiorna()
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub
    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        ' Reloads only after the user confirms discarding the changes. With no changes the button
        ' does nothing.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                Aggiorna()
            End If
        End If
    End Sub
    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        Reset()
    End Sub
#End Region

#Region "Menu"
    Private Sub mnuDocumento_Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' The current record becomes the template (codiceModello), and codice 0 marks the form as
        ' new, so the next save inserts.
        codiceModello = codice
        codice = 0
        Aggiorna()
    End Sub
    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        ' Works like Nuovo, but also remembers the current record so that a successful insert
        ' deactivates it.
        codiceModello = codice
        _codiceDaSostituire = codice
        codice = 0
        Aggiorna()
    End Sub
    Private Sub mnuDocumento_Rimuovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Rimuovi.Click
        Try
            Dim nChange As Integer
            'disattivo
            '----------------------
            nChange = archivioDB.Ri_Dis_Attiva("L_AnamLav", codice, "N", True)

            ' Ri_Dis_Attiva's result is tested as a count of changed records. The form reloads
            ' only when at least one record changed.
            If nChange > 0 Then Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub mnuDocumento_Ripristina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Ripristina.Click
        Try
            Dim nChange As Integer
            'ristoro
            '----------------------
            nChange = archivioDB.Ri_Dis_Attiva("L_AnamLav", codice, "S", True)

            ' The same logic as Rimuovi, but it sets the flag back to "S".
            If nChange > 0 Then Aggiorna()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        ' Close raises FormClosing, which can still cancel if there are unsaved changes.
        Me.Close()
    End Sub
    Private Sub mnuControllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuControllo.Click
        archivioDB.ShowControlloInfo("L_AnamLav", codice)
    End Sub
#End Region

    ''' <summary>
    ''' Returns every input to its blank or default value without touching codice or the database.
    ''' The protocol is cleared last through resetProtocollo.
    ''' </summary>
    Private Sub Reset()
        Try

            _codiceDitta = 0

            ' The start date defaults to today and the end date to blank.
            DateTimePickerDataInizio.Value = Now.Date
            MaskedTextBoxDataFine.Text = ""
            ComboBoxDitta.SelectedIndex = 0
            TextBoxAltraDitta.Text = ""
            TextBoxSede.Text = ""
            TextBoxPostazione.Text = ""
            TextBoxResponsabile.Text = ""
            TextBoxEmail.Text = ""
            ' The group combo may have no items, and setting SelectedIndex 0 on an empty list
            ' throws. So -1, meaning no selection, is used in that case.
            If ComboBoxGruppo.Items.Count > 0 Then
                ComboBoxGruppo.SelectedIndex = 0
            Else
                ComboBoxGruppo.SelectedIndex = -1
            End If

            ComboBoxContratto.SelectedIndex = 0

            ComboBoxOrario.SelectedIndex = 0
            ComboBoxMansione.Text = ""
            CheckBoxAltraExp.Checked = False


            TextBoxCommenti.Text = ""

            ' Uses the same clearing routine that RiempoComboSubMansione calls before loading a
            ' new item.
            resetProtocollo()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Empties all twelve exam/month slot pairs, the risk list and the exam codes, then redraws the
    ''' grid so it shows the empty state. Reset and RiempoComboSubMansione both call it.
    ''' </summary>
    Private Sub resetProtocollo()
        Try
            TextBoxEsame1.Text = ""
            TextBoxEsame2.Text = ""
            TextBoxEsame3.Text = ""
            TextBoxEsame4.Text = ""
            TextBoxEsame5.Text = ""
            TextBoxEsame6.Text = ""
            TextBoxEsame7.Text = ""
            TextBoxEsame8.Text = ""
            TextBoxEsame9.Text = ""
            TextBoxEsame10.Text = ""
            TextBoxEsame11.Text = ""
            TextBoxEsame12.Text = ""

            MaskedTextBoxMesi1.Text = ""
            MaskedTextBoxMesi2.Text = ""
            MaskedTextBoxMesi3.Text = ""
            MaskedTextBoxMesi4.Text = ""
            MaskedTextBoxMesi5.Text = ""
            MaskedTextBoxMesi6.Text = ""
            MaskedTextBoxMesi7.Text = ""
            MaskedTextBoxMesi8.Text = ""
            MaskedTextBoxMesi9.Text = ""
            MaskedTextBoxMesi10.Text = ""
            MaskedTextBoxMesi11.Text = ""
            MaskedTextBoxMesi12.Text = ""

            ' Clear acts on whichever list _elencoRischi currently holds, including one taken from
            ' a record loaded by RiempoComboSubMansione.
            _elencoRischi.Clear()

            '------------------------------
            ' att 3312
            ' reset del _codEsame
            For i As Integer = 0 To 11
                _codiceEsame(i) = ""
            Next

            ' The grid is reloaded only after all the resets above, so it reflects the cleared
            ' protocol.
            CaricaGriglia()
            ' FINE MODIFICA att. 3312
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
