' Handles the toolbar and menu actions of a Windows Forms screen for one worker's visit record:
' saving, discarding edits, clearing, creating, revising, deactivating, restoring, printing and
' showing control information. The save handler copies the controls into a Record_Lav_Visite,
' validates it, inserts it through FunzioniLoc.archivioDB and then calls Aggiorna to reload the
' screen. State is shared through fields. codice holds the key of the shown record, with 0 meaning
' not yet stored, and codiceModello keeps the key a new document was started from.
' _codiceDaSostituire marks a record that a successful insert must deactivate. Reset, resetRI and
' resetEsami put the controls and the exam list back to their defaults.
Partial Public Class L_Visita
    Inherits System.Windows.Forms.Form

#Region "Bottoni principali"
    ''' <summary>
    ''' Reads the form into a fresh record and stores it. Each field is set only when its control
    ''' holds usable input, such as non-empty text, a parseable number or date, or a checked box.
    ''' Anything left blank keeps the value rec.Reset(True) gave it. Any exception is shown through
    ''' ExceptionMessage and the rest of the handler does not run.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalvaToolStripButton.Click
        Dim rec As New Record_Lav_Visite
        ' Becomes True only when none of the risk buttons 0 to 4 is checked; after a first insert
        ' it keeps _flagAttivaNuovoGiudizio from being set.
        Dim flagAltriSintomi As Boolean = False
        Try
            ' Both helpers run on Panel1 before any value is read, so whatever they change in the
            ' controls is what ends up in the record.
            FunzioniGen.eliminaSpazi(Me.Panel1)
            FunzioniGen.troncaTesti(Me.Panel1)

            ' Resets rec before any field is filled, so every input the form leaves blank keeps
            ' its reset value.
            rec.Reset(True)

            'DATI DEL RECORD
            rec.codice = codice
            rec.codLav = codiceLavoratore
            'Giudizio e dati visita
            If IsDate(DateTimePickerData.Text) Then rec.data = CDate(DateTimePickerData.Text)
            If TextBoxTipo.Text <> "" Then rec.tipo = TextBoxTipo.Text
            If TextBoxMotivo.Text <> "" Then rec.motivo = TextBoxMotivo.Text
            'Rischi
            If RadioButtonRischi_0.Checked Then
                ' Stores the number of the first checked risk button. With buttons 0 to 4 all
                ' unchecked, the else branch stores 5. Reset checks button 4, so an untouched form
                ' saves 4.
                rec.tipoRischio = 0
            ElseIf RadioButtonRischi_1.Checked Then
                rec.tipoRischio = 1
            ElseIf RadioButtonRischi_2.Checked Then
                rec.tipoRischio = 2
            ElseIf RadioButtonRischi_3.Checked Then
                rec.tipoRischio = 3
            ElseIf RadioButtonRischi_4.Checked Then
                rec.tipoRischio = 4
            Else
                rec.tipoRischio = 5
                flagAltriSintomi = True
            End If
            ' Checkbox n fills altriRischi(n - 1). An unchecked box writes nothing, so its slot
            ' keeps whatever Reset gave it.
            If CheckBoxAltriRischi_1.Checked Then rec.altriRischi(0) = "S"
            If CheckBoxAltriRischi_2.Checked Then rec.altriRischi(1) = "S"
            If CheckBoxAltriRischi_3.Checked Then rec.altriRischi(2) = "S"
            If CheckBoxAltriRischi_4.Checked Then rec.altriRischi(3) = "S"
            If CheckBoxAltriRischi_5.Checked Then rec.altriRischi(4) = "S"
            'Anamnesi
            If IsNumeric(MaskedTextBoxPeso.Text) Then rec.peso = CInt(MaskedTextBoxPeso.Text)
            ' IsNumeric guards each CInt, so blank or malformed text leaves the field at its
            ' default instead of throwing. CInt rounds halves to even, so text of 72.5 would give
            ' 72 and 73.5 would give 74.
            If IsNumeric(MaskedTextBoxAltezza.Text) Then rec.altezza = CInt(MaskedTextBoxAltezza.Text)
            If IsNumeric(MaskedTextBoxPressMin.Text) Then rec.pressMin = CInt(MaskedTextBoxPressMin.Text)
            If IsNumeric(MaskedTextBoxPressMax.Text) Then rec.pressMax = CInt(MaskedTextBoxPressMax.Text)
            If IsNumeric(MaskedTextBoxFrequenzaCardiaca.Text) Then rec.freqCard = CInt(MaskedTextBoxFrequenzaCardiaca.Text)
            If TextBoxAlvo.Text <> "" Then rec.alvo = TextBoxAlvo.Text
            If TextBoxDiuresi.Text <> "" Then rec.diuresi = TextBoxDiuresi.Text
            If CheckBoxInsonnia.Checked Then rec.insonnia = "S"
            If CheckBoxIpnotici.Checked Then rec.ipnotici = "S"
            If TextBoxDieta.Text <> "" Then rec.dieta = TextBoxDieta.Text
            If IsNumeric(MaskedTextBoxCaffe.Text) Then rec.caffe = CInt(MaskedTextBoxCaffe.Text)

            ' SelectedIndex is -1 when nothing is selected, which falls into Case Else. The codes
            ' are index 0 M, 1 F, 2 N, and anything else S. Reset selects index 2, so a cleared
            ' form saves N.
            Select Case CShort(ComboBoxSuperalcol.SelectedIndex)
                Case 0
                    rec.superalcol = "M"
                Case 1
                    rec.superalcol = "F"
                Case 2
                    rec.superalcol = "N"
                Case Else
                    rec.superalcol = "S"
            End Select
            If TextBoxAlcolici.Text <> "" Then rec.alcolici = TextBoxAlcolici.Text

            ' Smoking uses the same pattern: index 0 S, 1 N, 2 E, and no selection X. Reset
            ' selects index 1, giving N.
            Select Case CShort(ComboBoxFumo.SelectedIndex)
                Case 0
                    rec.fumo = "S"
                Case 1
                    rec.fumo = "N"
                Case 2
                    rec.fumo = "E"
                Case Else
                    rec.fumo = "X"
            End Select
            ' The three smoking counts are read whatever the combo shows, so a numeric value here
            ' is saved even when the selection is N.
            If IsNumeric(MaskedTextBoxFumoNumSigG.Text) Then rec.fumo_numSigG = CInt(MaskedTextBoxFumoNumSigG.Text)
            If IsNumeric(MaskedTextBoxFumoAnni.Text) Then rec.fumo_anni = CInt(MaskedTextBoxFumoAnni.Text)
            If IsNumeric(MaskedTextBoxAnniEx.Text) Then rec.fumo_anniEx = CInt(MaskedTextBoxAnniEx.Text)

            If CheckBoxIpertensione.Checked Then rec.ipertensione = "S"
            If CheckBoxTerapiaIpertensione.Checked Then rec.terapiaIpertensione = "S"
            ' Symptom rows 1 to 10 fill index 0 to 9 of three parallel arrays: the text, the
            ' months and the S flag. Each of the three is checked on its own, so a row can store
            ' months or the flag without any text.
            If TextBoxSintomi1.Text <> "" Then rec.sintomo(0) = TextBoxSintomi1.Text
            If IsNumeric(MaskedTextBoxMesi1.Text) Then rec.sintomo_mesi(0) = CInt(MaskedTextBoxMesi1.Text)
            If CheckBoxSintomiComp1.Checked Then rec.sintomo_comp(0) = "S"
            If TextBoxSintomi2.Text <> "" Then rec.sintomo(1) = TextBoxSintomi2.Text
            If IsNumeric(MaskedTextBoxMesi2.Text) Then rec.sintomo_mesi(1) = CInt(MaskedTextBoxMesi2.Text)
            If CheckBoxSintomiComp2.Checked Then rec.sintomo_comp(1) = "S"
            If TextBoxSintomi3.Text <> "" Then rec.sintomo(2) = TextBoxSintomi3.Text
            If IsNumeric(MaskedTextBoxMesi3.Text) Then rec.sintomo_mesi(2) = CInt(MaskedTextBoxMesi3.Text)
            If CheckBoxSintomiComp3.Checked Then rec.sintomo_comp(2) = "S"
            If TextBoxSintomi4.Text <> "" Then rec.sintomo(3) = TextBoxSintomi4.Text
            If IsNumeric(MaskedTextBoxMesi4.Text) Then rec.sintomo_mesi(3) = CInt(MaskedTextBoxMesi4.Text)
            If CheckBoxSintomiComp4.Checked Then rec.sintomo_comp(3) = "S"
            If TextBoxSintomi5.Text <> "" Then rec.sintomo(4) = TextBoxSintomi5.Text
            If IsNumeric(MaskedTextBoxMesi5.Text) Then rec.sintomo_mesi(4) = CInt(MaskedTextBoxMesi5.Text)
            If CheckBoxSintomiComp5.Checked Then rec.sintomo_comp(4) = "S"
            If TextBoxSintomi6.Text <> "" Then rec.sintomo(5) = TextBoxSintomi6.Text
            If IsNumeric(MaskedTextBoxMesi6.Text) Then rec.sintomo_mesi(5) = CInt(MaskedTextBoxMesi6.Text)
            If CheckBoxSintomiComp6.Checked Then rec.sintomo_comp(5) = "S"
            If TextBoxSintomi7.Text <> "" Then rec.sintomo(6) = TextBoxSintomi7.Text
            If IsNumeric(MaskedTextBoxMesi7.Text) Then rec.sintomo_mesi(6) = CInt(MaskedTextBoxMesi7.Text)
            If CheckBoxSintomiComp7.Checked Then rec.sintomo_comp(6) = "S"
            If TextBoxSintomi8.Text <> "" Then rec.sintomo(7) = TextBoxSintomi8.Text
            If IsNumeric(MaskedTextBoxMesi8.Text) Then rec.sintomo_mesi(7) = CInt(MaskedTextBoxMesi8.Text)
            If CheckBoxSintomiComp8.Checked Then rec.sintomo_comp(7) = "S"
            If TextBoxSintomi9.Text <> "" Then rec.sintomo(8) = TextBoxSintomi9.Text
            If IsNumeric(MaskedTextBoxMesi9.Text) Then rec.sintomo_mesi(8) = CInt(MaskedTextBoxMesi9.Text)
            If CheckBoxSintomiComp9.Checked Then rec.sintomo_comp(8) = "S"
            If TextBoxSintomi10.Text <> "" Then rec.sintomo(9) = TextBoxSintomi10.Text
            If IsNumeric(MaskedTextBoxMesi10.Text) Then rec.sintomo_mesi(9) = CInt(MaskedTextBoxMesi10.Text)
            If CheckBoxSintomiComp10.Checked Then rec.sintomo_comp(9) = "S"
            If TextBoxAltriSintomi.Text <> "" Then rec.altriSintomi = TextBoxAltriSintomi.Text

            'R:I
            If RadioButtonRI_0.Checked Then
                ' ri(0) comes from the three radio buttons as the strings 0, 1 or 2; if none is
                ' checked, it keeps the record's reset value.
                rec.ri(0) = "0"
            ElseIf RadioButtonRI_1.Checked Then
                rec.ri(0) = "1"
            ElseIf RadioButtonRI_2.Checked Then
                rec.ri(0) = "2"
            End If
            ' TextBoxRn fills ri(n - 1), so TextBoxR2 goes to slot 1 and TextBoxR20 to slot 19,
            ' right after the slot used by the radio buttons.
            If TextBoxR2.Text <> "" Then rec.ri(1) = TextBoxR2.Text
            If TextBoxR3.Text <> "" Then rec.ri(2) = TextBoxR3.Text
            If TextBoxR4.Text <> "" Then rec.ri(3) = TextBoxR4.Text
            If TextBoxR5.Text <> "" Then rec.ri(4) = TextBoxR5.Text
            If TextBoxR6.Text <> "" Then rec.ri(5) = TextBoxR6.Text
            If TextBoxR7.Text <> "" Then rec.ri(6) = TextBoxR7.Text
            If TextBoxR8.Text <> "" Then rec.ri(7) = TextBoxR8.Text
            If TextBoxR9.Text <> "" Then rec.ri(8) = TextBoxR9.Text
            If TextBoxR10.Text <> "" Then rec.ri(9) = TextBoxR10.Text
            If TextBoxR11.Text <> "" Then rec.ri(10) = TextBoxR11.Text
            If TextBoxR12.Text <> "" Then rec.ri(11) = TextBoxR12.Text
            If TextBoxR13.Text <> "" Then rec.ri(12) = TextBoxR13.Text
            If TextBoxR14.Text <> "" Then rec.ri(13) = TextBoxR14.Text
            If TextBoxR15.Text <> "" Then rec.ri(14) = TextBoxR15.Text
            If TextBoxR16.Text <> "" Then rec.ri(15) = TextBoxR16.Text
            If TextBoxR17.Text <> "" Then rec.ri(16) = TextBoxR17.Text
            If TextBoxR18.Text <> "" Then rec.ri(17) = TextBoxR18.Text
            If TextBoxR19.Text <> "" Then rec.ri(18) = TextBoxR19.Text
            If TextBoxR20.Text <> "" Then rec.ri(19) = TextBoxR20.Text
            ' Dates are converted only when IsDate accepts the masked text; an empty or partial
            ' mask leaves the record's date at its reset value.
            If IsDate(MaskedTextBoxRiData1.Text) Then rec.ri_data1 = CDate(MaskedTextBoxRiData1.Text)
            If IsDate(MaskedTextBoxRiData2.Text) Then rec.ri_data2 = CDate(MaskedTextBoxRiData2.Text)

            'Conclusioni
            If TextBoxConclusioni.Text <> "" Then rec.conclusioni = TextBoxConclusioni.Text
            If TextBoxConsigli.Text <> "" Then rec.consigli = TextBoxConsigli.Text
            If TextBoxNote.Text <> "" Then rec.note = TextBoxNote.Text
            If TextBoxCommenti.Text <> "" Then rec.commenti = TextBoxCommenti.Text

            ' The active flag follows _recordAttivo as S or N rather than being forced on every
            ' save.
            If _recordAttivo Then
                rec.attivo = "S"
            Else
                rec.attivo = "N"
            End If
            ' Now.Date drops the time of day, so the record is stamped with only the day of the
            ' change, along with the current user's CF.
            rec.mod_data = Now.Date
            rec.mod_user = FunzioniLoc.actUser.CF

            ' Attaches the exam list held by the form, the same list resetEsami rebuilds.
            rec.elencoEsami = _elencoEsami

            ' Nothing is stored unless DatiValidi(True) returns True; on False the handler ends
            ' without calling Aggiorna.
            If rec.DatiValidi(True) Then
                ' c starts at 0 and receives a key only from the insert, which runs just when
                ' codice is 0. When codice is already set, the checks below pass straight through
                ' to Aggiorna.
                Dim c As Integer
                If codice = 0 Then
                    c = FunzioniLoc.archivioDB.Table_LavVisite_Insert(rec, True)
                End If
                ' A negative result from the insert means failure. A message is shown and the
                ' handler returns with codice still 0, so the form stays a new document and the
                ' save can be retried.
                If c < 0 Then
                    FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If
                ' After a first successful insert, the form takes the new key and drops the model
                ' key. If the save came from Modifica, the replaced record is deactivated with N
                ' and the pending key is cleared so it is not handled again. Otherwise, when the
                ' risk was not 5, _flagAttivaNuovoGiudizio is raised.
                If codice = 0 Then
                    codice = c
                    codiceModello = 0
                    If _codiceDaSostituire <> 0 Then
                        FunzioniLoc.archivioDB.Ri_Dis_Attiva("L_Visita", _codiceDaSostituire, "N", True)
                        _codiceDaSostituire = 0
                    Else
                        If Not flagAltriSintomi Then _flagAttivaNuovoGiudizio = True
                    End If
                End If
                ' Reloads the screen from codice, which after an insert points at the stored
                ' record.
                Aggiorna()
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub AnnullaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AnnullaToolStripButton.Click
        ' Asks only when _modificato is set. Answering Yes reloads through Aggiorna, replacing the
        ' edits on screen; No leaves them as they are.
        If _modificato Then
            If FunzioniGen.Messaggio(FunzioniGen.TipoMsg.YesNo, FunzioniLoc.systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then Aggiorna()
        End If
    End Sub

    Private Sub ResetToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ResetToolStripButton.Click
        ' Clears every control and the exam list, then refreshes the grid through CaricaGriglia.
        Reset()
        CaricaGriglia()
    End Sub
#End Region

#Region "Menu superiore Documento"
    Private Sub mnuDocumento_Nuovo_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Nuovo.Click
        ' Starts a new document from the one shown. Its key moves to codiceModello, and codice 0
        ' makes the next save an insert. The stored record itself is not changed.
        codiceModello = codice
        codice = 0
        Aggiorna()
    End Sub

    Private Sub mnuDocumento_Modifica_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        ' Revising also creates a new record. The current key is kept both as the model and as
        ' _codiceDaSostituire, so the save handler deactivates the old record once the new one is
        ' inserted. For example, revising record 15 and saving it as 16 leaves 16 active and sets
        ' 15 to N.
        codiceModello = codice
        _codiceDaSostituire = codice
        codice = 0
        Aggiorna()
    End Sub

    Private Sub mnuDocumento_Rimuovi_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Rimuovi.Click
        Try
            ' Users whose Tipo is above Amministratore_Light are refused; equal or lower values
            ' may deactivate the record.
            If FunzioniLoc.actUser.Tipo > TipoUtente.Amministratore_Light Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
            Else
                ' Sets the shown record's active flag to N, and reloads only when the call returns
                ' a value above zero.
                If FunzioniLoc.archivioDB.Ri_Dis_Attiva("L_Visita", codice, "N", True) > 0 Then
                    Aggiorna()
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Ripristina_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Ripristina.Click
        Try
            ' Uses the same permission rule as removal.
            If FunzioniLoc.actUser.Tipo > TipoUtente.Amministratore_Light Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
            Else
                ' Reactivates the record with S; the form is reloaded only if the call returns a
                ' positive value.
                If FunzioniLoc.archivioDB.Ri_Dis_Attiva("L_Visita", codice, "S", True) > 0 Then
                    Aggiorna()
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub
#End Region

#Region "Menu superiore Strumenti"
    Private Sub mnuStampa_Click(sender As System.Object, e As System.EventArgs) Handles mnuStampa.Click
        Try
            ' Prints the record identified by codice; any exception is reported in a message
            ' rather than passed on.
            FunzioniStampa.stampaSingola(FunzioniStampa.TipoStampa.lav_visita, codice, 0, True, False)
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuControllo_Click(sender As System.Object, e As System.EventArgs) Handles mnuControllo.Click
        ' Shows control information for the L_Visita record whose key is codice.
        FunzioniLoc.archivioDB.ShowControlloInfo("L_Visita", codice)
    End Sub
#End Region

#Region "Procedure"
    ''' <summary>
    ''' Restores the defaults for a blank visit: today's date, risk button 4, combo indexes that
    ''' save N for alcohol and smoking, and empty text. TextBoxBMI and TextBoxPackYear are cleared
    ''' here, though the save handler never reads them.
    ''' </summary>
    Private Sub Reset()
        Try
            DateTimePickerData.Value = Now.Date
            TextBoxTipo.Text = ""
            TextBoxMotivo.Text = ""
            RadioButtonRischi_4.Checked = True
            CheckBoxAltriRischi_1.Checked = False
            CheckBoxAltriRischi_2.Checked = False
            CheckBoxAltriRischi_3.Checked = False
            CheckBoxAltriRischi_4.Checked = False
            CheckBoxAltriRischi_5.Checked = False
            MaskedTextBoxPeso.Text = ""
            MaskedTextBoxAltezza.Text = ""
            TextBoxBMI.Text = ""
            MaskedTextBoxPressMin.Text = ""
            MaskedTextBoxPressMax.Text = ""
            MaskedTextBoxFrequenzaCardiaca.Text = ""
            TextBoxAlvo.Text = ""
            TextBoxDiuresi.Text = ""
            CheckBoxInsonnia.Checked = False
            CheckBoxIpnotici.Checked = False
            TextBoxDieta.Text = ""
            MaskedTextBoxCaffe.Text = ""
            ComboBoxSuperalcol.SelectedIndex = 2
            TextBoxAlcolici.Text = ""
            ComboBoxFumo.SelectedIndex = 1
            MaskedTextBoxFumoNumSigG.Text = ""
            MaskedTextBoxFumoAnni.Text = ""
            MaskedTextBoxAnniEx.Text = ""
            TextBoxPackYear.Text = ""
            CheckBoxIpertensione.Checked = False
            CheckBoxTerapiaIpertensione.Checked = False
            TextBoxSintomi1.Text = ""
            MaskedTextBoxMesi1.Text = ""
            CheckBoxSintomiComp1.Checked = False
            TextBoxSintomi2.Text = ""
            MaskedTextBoxMesi2.Text = ""
            CheckBoxSintomiComp2.Checked = False
            TextBoxSintomi3.Text = ""
            MaskedTextBoxMesi3.Text = ""
            CheckBoxSintomiComp3.Checked = False
            TextBoxSintomi4.Text = ""
            MaskedTextBoxMesi4.Text = ""
            CheckBoxSintomiComp4.Checked = False
            TextBoxSintomi5.Text = ""
            MaskedTextBoxMesi5.Text = ""
            CheckBoxSintomiComp5.Checked = False
            TextBoxSintomi6.Text = ""
            MaskedTextBoxMesi6.Text = ""
            CheckBoxSintomiComp6.Checked = False
            TextBoxSintomi7.Text = ""
            MaskedTextBoxMesi7.Text = ""
            CheckBoxSintomiComp7.Checked = False
            TextBoxSintomi8.Text = ""
            MaskedTextBoxMesi8.Text = ""
            CheckBoxSintomiComp8.Checked = False
            TextBoxSintomi9.Text = ""
            MaskedTextBoxMesi9.Text = ""
            CheckBoxSintomiComp9.Checked = False
            TextBoxSintomi10.Text = ""
            MaskedTextBoxMesi10.Text = ""
            CheckBoxSintomiComp10.Checked = False
            TextBoxAltriSintomi.Text = ""
            resetRI()
            TextBoxConclusioni.Text = ""
            TextBoxConsigli.Text = ""
            TextBoxNote.Text = ""
            TextBoxCommenti.Text = ""
            resetEsami()
        Catch ex As Exception
            ' An exception stops the reset partway, so controls after the failing line keep their
            ' previous values.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub resetRI()
        Try
            RadioButtonRI_0.Checked = True
            TextBoxR2.Text = ""
            TextBoxR3.Text = ""
            TextBoxR4.Text = ""
            TextBoxR5.Text = ""
            TextBoxR6.Text = ""
            TextBoxR7.Text = ""
            TextBoxR8.Text = ""
            TextBoxR9.Text = ""
            TextBoxR10.Text = ""
            TextBoxR11.Text = ""
            TextBoxR12.Text = ""
            TextBoxR13.Text = ""
            TextBoxR14.Text = ""
            TextBoxR15.Text = ""
            TextBoxR16.Text = ""
            TextBoxR17.Text = ""
            TextBoxR18.Text = ""
            TextBoxR19.Text = ""
            TextBoxR20.Text = ""
            MaskedTextBoxRiData1.Text = ""
            MaskedTextBoxRiData2.Text = ""
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub resetEsami()
        Try
            ' ReDim with 22 gives 23 entries, indexed 0 to 22. Each is reset with a 1-based
            ' number, so entry 0 gets 1 and entry 22 gets 23.
            ReDim _elencoEsami(22)
            For i As Integer = 0 To 22
                _elencoEsami(i).Reset(True, i + 1)
            Next
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub
#End Region

End Class
