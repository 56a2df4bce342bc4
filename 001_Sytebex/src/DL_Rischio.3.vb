' Edits one risk record through a form. The save handler builds a new Record_Rischi from the
' controls: the header fields, five flags, the agent type and twelve rows of seven columns. It
' checks the record with DatiValidi and, only if it passes, makes it the current actRischio and
' calls Aggiorna with a code placed in _codiceTemp. Cancel and edit use the same
' set-_codiceTemp-then-Aggiorna step, while save-and-new runs the save handler first. Reset and
' ResetCampiGroupBox clear the controls only and leave actRischio as it was.
Imports Sytebex.FunzioniGen

Partial Public Class DL_Rischio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form by filling a separate record and swapping it in only after validation, so a
    ''' failed check leaves the current record untouched.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        ' A new instance is built on every click, so nothing from an earlier save leaks into this
        ' one.
        Dim app As New Record_Rischi
        Try
            ' Both helpers run over Panel1 before any Text is read, so every value copied below is
            ' the text after these calls.
            FunzioniGen.eliminaSpazi(Panel1)
            FunzioniGen.troncaTesti(Panel1)
            ' Reset(True) runs before any copying, so a field whose control is blank or unparsable
            ' keeps whatever value Reset(True) gave it.
            app.Reset(True)
            ' The key fields come from actRischio, not from the controls, so the saved record
            ' keeps the identity of the one being edited, including a progressivo of 0.
            app.tipo = actRischio.tipo
            app.codice = actRischio.codice
            app.progressivo = actRischio.progressivo

            ' Blank text boxes are skipped rather than written as empty strings.
            If TextBoxRischio.Text <> "" Then app.rischio = TextBoxRischio.Text
            ' The IsNumeric check stops CDbl from throwing on an empty mask or letters. For
            ' example, "abc" is skipped and misura keeps its reset value.
            If IsNumeric(MaskedTextBoxMisura.Text) Then app.misura = CDbl(MaskedTextBoxMisura.Text)
            If TextBoxUM.Text <> "" Then app.um = TextBoxUM.Text
            If TextBoxStima.Text <> "" Then app.stima = TextBoxStima.Text

            ' Only this header date is converted with CDate. The per-row dates further down are
            ' stored as the mask text.
            If IsDate(MaskedTextBoxData.Text) Then app.data = CDate(MaskedTextBoxData.Text)
            If TextBoxCommenti.Text <> "" Then app.commenti = TextBoxCommenti.Text

            ' A flag is written as "S" only when its box is checked. An unchecked box writes
            ' nothing, leaving the value set by Reset(True).
            If CheckBoxCancerogeno.Checked Then app.isCancerogeno = "S"
            If CheckBoxChimico.Checked Then app.isChimico = "S"
            If CheckBoxPosturale.Checked Then app.isPosturale = "S"
            If CheckBoxMutageno.Checked Then app.isMutageno = "S"
            If CheckBoxBiologico.Checked Then app.isBiologico = "S"

            ' The first radio maps to "S" and the second to "P". Any other state, including none
            ' checked, falls through to "A".
            If RadioButtonTipoAgente_0.Checked Then
                app.tipoAgente = "S"
            ElseIf RadioButtonTipoAgente_1.Checked Then
                app.tipoAgente = "P"
            Else
                app.tipoAgente = "A"
            End If

            ' Row n of the grid goes to index n-1, so twelve rows fill indexes 0 to 11. A shorter
            ' array would throw here, and the Catch below would report it.
            If TextBoxNCas_1.Text <> "" Then app.nCas(0) = TextBoxNCas_1.Text
            If TextBoxNCas_2.Text <> "" Then app.nCas(1) = TextBoxNCas_2.Text
            If TextBoxNCas_3.Text <> "" Then app.nCas(2) = TextBoxNCas_3.Text
            If TextBoxNCas_4.Text <> "" Then app.nCas(3) = TextBoxNCas_4.Text
            If TextBoxNCas_5.Text <> "" Then app.nCas(4) = TextBoxNCas_5.Text
            If TextBoxNCas_6.Text <> "" Then app.nCas(5) = TextBoxNCas_6.Text
            If TextBoxNCas_7.Text <> "" Then app.nCas(6) = TextBoxNCas_7.Text
            If TextBoxNCas_8.Text <> "" Then app.nCas(7) = TextBoxNCas_8.Text
            If TextBoxNCas_9.Text <> "" Then app.nCas(8) = TextBoxNCas_9.Text
            If TextBoxNCas_10.Text <> "" Then app.nCas(9) = TextBoxNCas_10.Text
            If TextBoxNCas_11.Text <> "" Then app.nCas(10) = TextBoxNCas_11.Text
            If TextBoxNCas_12.Text <> "" Then app.nCas(11) = TextBoxNCas_12.Text

            ' Each quantity is parsed separately. For example, if row 3 holds "abc", qtaAnno(2) is
            ' left at its reset value and the other rows are still copied.
            If IsNumeric(MaskedTextBoxQtaAnno_1.Text) Then app.qtaAnno(0) = CDbl(MaskedTextBoxQtaAnno_1.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_2.Text) Then app.qtaAnno(1) = CDbl(MaskedTextBoxQtaAnno_2.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_3.Text) Then app.qtaAnno(2) = CDbl(MaskedTextBoxQtaAnno_3.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_4.Text) Then app.qtaAnno(3) = CDbl(MaskedTextBoxQtaAnno_4.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_5.Text) Then app.qtaAnno(4) = CDbl(MaskedTextBoxQtaAnno_5.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_6.Text) Then app.qtaAnno(5) = CDbl(MaskedTextBoxQtaAnno_6.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_7.Text) Then app.qtaAnno(6) = CDbl(MaskedTextBoxQtaAnno_7.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_8.Text) Then app.qtaAnno(7) = CDbl(MaskedTextBoxQtaAnno_8.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_9.Text) Then app.qtaAnno(8) = CDbl(MaskedTextBoxQtaAnno_9.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_10.Text) Then app.qtaAnno(9) = CDbl(MaskedTextBoxQtaAnno_10.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_11.Text) Then app.qtaAnno(10) = CDbl(MaskedTextBoxQtaAnno_11.Text)
            If IsNumeric(MaskedTextBoxQtaAnno_12.Text) Then app.qtaAnno(11) = CDbl(MaskedTextBoxQtaAnno_12.Text)

            ' These per-row units go to umN, separate from the header unit um copied above.
            If TextBoxUM_1.Text <> "" Then app.umN(0) = TextBoxUM_1.Text
            If TextBoxUM_2.Text <> "" Then app.umN(1) = TextBoxUM_2.Text
            If TextBoxUM_3.Text <> "" Then app.umN(2) = TextBoxUM_3.Text
            If TextBoxUM_4.Text <> "" Then app.umN(3) = TextBoxUM_4.Text
            If TextBoxUM_5.Text <> "" Then app.umN(4) = TextBoxUM_5.Text
            If TextBoxUM_6.Text <> "" Then app.umN(5) = TextBoxUM_6.Text
            If TextBoxUM_7.Text <> "" Then app.umN(6) = TextBoxUM_7.Text
            If TextBoxUM_8.Text <> "" Then app.umN(7) = TextBoxUM_8.Text
            If TextBoxUM_9.Text <> "" Then app.umN(8) = TextBoxUM_9.Text
            If TextBoxUM_10.Text <> "" Then app.umN(9) = TextBoxUM_10.Text
            If TextBoxUM_11.Text <> "" Then app.umN(10) = TextBoxUM_11.Text
            If TextBoxUM_12.Text <> "" Then app.umN(11) = TextBoxUM_12.Text

            ' The method text of each row is copied when it is not empty.
            If TextBoxMetodo_1.Text <> "" Then app.metodo(0) = TextBoxMetodo_1.Text
            If TextBoxMetodo_2.Text <> "" Then app.metodo(1) = TextBoxMetodo_2.Text
            If TextBoxMetodo_3.Text <> "" Then app.metodo(2) = TextBoxMetodo_3.Text
            If TextBoxMetodo_4.Text <> "" Then app.metodo(3) = TextBoxMetodo_4.Text
            If TextBoxMetodo_5.Text <> "" Then app.metodo(4) = TextBoxMetodo_5.Text
            If TextBoxMetodo_6.Text <> "" Then app.metodo(5) = TextBoxMetodo_6.Text
            If TextBoxMetodo_7.Text <> "" Then app.metodo(6) = TextBoxMetodo_7.Text
            If TextBoxMetodo_8.Text <> "" Then app.metodo(7) = TextBoxMetodo_8.Text
            If TextBoxMetodo_9.Text <> "" Then app.metodo(8) = TextBoxMetodo_9.Text
            If TextBoxMetodo_10.Text <> "" Then app.metodo(9) = TextBoxMetodo_10.Text
            If TextBoxMetodo_11.Text <> "" Then app.metodo(10) = TextBoxMetodo_11.Text
            If TextBoxMetodo_12.Text <> "" Then app.metodo(11) = TextBoxMetodo_12.Text

            ' Time is kept as text, not parsed, so any non-empty string is accepted here.
            If TextBoxTempo_1.Text <> "" Then app.tempo(0) = TextBoxTempo_1.Text
            If TextBoxTempo_2.Text <> "" Then app.tempo(1) = TextBoxTempo_2.Text
            If TextBoxTempo_3.Text <> "" Then app.tempo(2) = TextBoxTempo_3.Text
            If TextBoxTempo_4.Text <> "" Then app.tempo(3) = TextBoxTempo_4.Text
            If TextBoxTempo_5.Text <> "" Then app.tempo(4) = TextBoxTempo_5.Text
            If TextBoxTempo_6.Text <> "" Then app.tempo(5) = TextBoxTempo_6.Text
            If TextBoxTempo_7.Text <> "" Then app.tempo(6) = TextBoxTempo_7.Text
            If TextBoxTempo_8.Text <> "" Then app.tempo(7) = TextBoxTempo_8.Text
            If TextBoxTempo_9.Text <> "" Then app.tempo(8) = TextBoxTempo_9.Text
            If TextBoxTempo_10.Text <> "" Then app.tempo(9) = TextBoxTempo_10.Text
            If TextBoxTempo_11.Text <> "" Then app.tempo(10) = TextBoxTempo_11.Text
            If TextBoxTempo_12.Text <> "" Then app.tempo(11) = TextBoxTempo_12.Text


            ' IsDate only decides whether the value is copied. What is stored is the raw mask
            ' text, not a converted Date.
            If IsDate(MaskedTextBoxInizio_1.Text) Then app.inizio(0) = MaskedTextBoxInizio_1.Text
            If IsDate(MaskedTextBoxInizio_2.Text) Then app.inizio(1) = MaskedTextBoxInizio_2.Text
            If IsDate(MaskedTextBoxInizio_3.Text) Then app.inizio(2) = MaskedTextBoxInizio_3.Text
            If IsDate(MaskedTextBoxInizio_4.Text) Then app.inizio(3) = MaskedTextBoxInizio_4.Text
            If IsDate(MaskedTextBoxInizio_5.Text) Then app.inizio(4) = MaskedTextBoxInizio_5.Text
            If IsDate(MaskedTextBoxInizio_6.Text) Then app.inizio(5) = MaskedTextBoxInizio_6.Text
            If IsDate(MaskedTextBoxInizio_7.Text) Then app.inizio(6) = MaskedTextBoxInizio_7.Text
            If IsDate(MaskedTextBoxInizio_8.Text) Then app.inizio(7) = MaskedTextBoxInizio_8.Text
            If IsDate(MaskedTextBoxInizio_9.Text) Then app.inizio(8) = MaskedTextBoxInizio_9.Text
            If IsDate(MaskedTextBoxInizio_10.Text) Then app.inizio(9) = MaskedTextBoxInizio_10.Text
            If IsDate(MaskedTextBoxInizio_11.Text) Then app.inizio(10) = MaskedTextBoxInizio_11.Text
            If IsDate(MaskedTextBoxInizio_12.Text) Then app.inizio(11) = MaskedTextBoxInizio_12.Text

            ' End dates follow the same rule as start dates: they are checked with IsDate and
            ' stored as text.
            If IsDate(MaskedTextBoxFine_1.Text) Then app.fine(0) = MaskedTextBoxFine_1.Text
            If IsDate(MaskedTextBoxFine_2.Text) Then app.fine(1) = MaskedTextBoxFine_2.Text
            If IsDate(MaskedTextBoxFine_3.Text) Then app.fine(2) = MaskedTextBoxFine_3.Text
            If IsDate(MaskedTextBoxFine_4.Text) Then app.fine(3) = MaskedTextBoxFine_4.Text
            If IsDate(MaskedTextBoxFine_5.Text) Then app.fine(4) = MaskedTextBoxFine_5.Text
            If IsDate(MaskedTextBoxFine_6.Text) Then app.fine(5) = MaskedTextBoxFine_6.Text
            If IsDate(MaskedTextBoxFine_7.Text) Then app.fine(6) = MaskedTextBoxFine_7.Text
            If IsDate(MaskedTextBoxFine_8.Text) Then app.fine(7) = MaskedTextBoxFine_8.Text
            If IsDate(MaskedTextBoxFine_9.Text) Then app.fine(8) = MaskedTextBoxFine_9.Text
            If IsDate(MaskedTextBoxFine_10.Text) Then app.fine(9) = MaskedTextBoxFine_10.Text
            If IsDate(MaskedTextBoxFine_11.Text) Then app.fine(10) = MaskedTextBoxFine_11.Text
            If IsDate(MaskedTextBoxFine_12.Text) Then app.fine(11) = MaskedTextBoxFine_12.Text


            ' If DatiValidi returns False, nothing below runs: actRischio, _codiceTemp and the
            ' controls stay as they were.
            If app.DatiValidi(True, True) Then
                ' _codiceTemp is taken from the record before it is replaced. For example,
                ' progressivo 7 gives 7, and progressivo 0 gives the fixed code 998.
                If actRischio.progressivo <> 0 Then
                    _codiceTemp = actRischio.progressivo
                Else
                    _codiceTemp = 998
                End If
                ' The validated record replaces the current one only after _codiceTemp is set.
                actRischio = app
                ' Aggiorna runs with the _codiceTemp chosen above.
                Aggiorna()
            End If
        Catch ex As Exception
            ' Any exception in copying or validation is shown to the user, and the form stays open
            ' with its edits.
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Save-and-new runs the normal save, then closes the form with inserisciAncora set, instead of
    ''' closing unconditionally.
    ''' </summary>
    Private Sub SalvaNewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaNewToolStripButton.Click
        Try
            'salvo il documento attuale eseguendo un reset dei dati
            SalvaToolStripButton_Click(sender, e)

            ' This file never assigns _modificato, so its value after the save call alone decides
            ' whether the form closes. If it is still True, the form stays open.
            If _modificato = False Then
                'Resto aperta la videata per inserire ancora
                inserisciAncora = True
                ' inserisciAncora is set before Close, so it already holds True when the close
                ' begins.
                mnuDocumento_Esci_Click(sender, e)
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel does nothing unless _modificato is True, and then only after the user answers Yes.
    ''' </summary>
    Private Sub AnnullaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaToolStripButton.Click
        If _modificato Then
            ' The prompt text comes from VociLingua with entry 5574, and the Italian string is
            ' passed alongside it.
            If FunzioniGen.Messaggio(FunzioniGen.TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then
                ' The current record's progressivo goes into _codiceTemp before Aggiorna, the same
                ' step save uses for a nonzero progressivo.
                _codiceTemp = actRischio.progressivo
                Aggiorna()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the controls without touching actRischio, so a later Cancel can still reload the
    ''' stored record.
    ''' </summary>
    Private Sub ResetToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripButton.Click
        Reset()
    End Sub

    ''' <summary>
    ''' Edit sets the fixed code 999 and calls Aggiorna, with no prompt and no save.
    ''' </summary>
    Private Sub mnuDocumento_Modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Modifica.Click
        _codiceTemp = 999
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Close is used both by this menu item and by save-and-new.
    ''' </summary>
    Private Sub mnuDocumento_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_Esci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties the header controls and then the twelve-row grid. Exceptions are reported rather
    ''' than passed on.
    ''' </summary>
    Private Sub Reset()
        Try
            TextBoxRischio.Text = ""
            MaskedTextBoxMisura.Text = ""
            TextBoxUM.Text = ""
            TextBoxStima.Text = ""
            MaskedTextBoxData.Text = ""
            TextBoxCommenti.Text = ""
            CheckBoxCancerogeno.Checked = False
            CheckBoxChimico.Checked = False
            CheckBoxPosturale.Checked = False
            CheckBoxMutageno.Checked = False
            CheckBoxBiologico.Checked = False
            ' Reset selects the first agent type, which save writes as "S", because at least one
            ' radio is always left checked.
            RadioButtonTipoAgente_0.Checked = True
            ' The grid is cleared in a separate routine, so it can be emptied without clearing the
            ' header.
            ResetCampiGroupBox()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clears all 84 grid controls, twelve rows of seven columns. After this, a save writes nothing
    ''' into the per-row arrays, because every check in the save handler skips blanks.
    ''' </summary>
    Private Sub ResetCampiGroupBox()
        Try
            TextBoxNCas_1.Text = ""
            TextBoxNCas_2.Text = ""
            TextBoxNCas_3.Text = ""
            TextBoxNCas_4.Text = ""
            TextBoxNCas_5.Text = ""
            TextBoxNCas_6.Text = ""
            TextBoxNCas_7.Text = ""
            TextBoxNCas_8.Text = ""
            TextBoxNCas_9.Text = ""
            TextBoxNCas_10.Text = ""
            TextBoxNCas_11.Text = ""
            TextBoxNCas_12.Text = ""

            ' An empty quantity mask fails IsNumeric, so the save handler leaves the matching
            ' qtaAnno entry at its reset value.
            MaskedTextBoxQtaAnno_1.Text = ""
            MaskedTextBoxQtaAnno_2.Text = ""
            MaskedTextBoxQtaAnno_3.Text = ""
            MaskedTextBoxQtaAnno_4.Text = ""
            MaskedTextBoxQtaAnno_5.Text = ""
            MaskedTextBoxQtaAnno_6.Text = ""
            MaskedTextBoxQtaAnno_7.Text = ""
            MaskedTextBoxQtaAnno_8.Text = ""
            MaskedTextBoxQtaAnno_9.Text = ""
            MaskedTextBoxQtaAnno_10.Text = ""
            MaskedTextBoxQtaAnno_11.Text = ""
            MaskedTextBoxQtaAnno_12.Text = ""

            TextBoxUM_1.Text = ""
            TextBoxUM_2.Text = ""
            TextBoxUM_3.Text = ""
            TextBoxUM_4.Text = ""
            TextBoxUM_5.Text = ""
            TextBoxUM_6.Text = ""
            TextBoxUM_7.Text = ""
            TextBoxUM_8.Text = ""
            TextBoxUM_9.Text = ""
            TextBoxUM_10.Text = ""
            TextBoxUM_11.Text = ""
            TextBoxUM_12.Text = ""

            TextBoxMetodo_1.Text = ""
            TextBoxMetodo_2.Text = ""
            TextBoxMetodo_3.Text = ""
            TextBoxMetodo_4.Text = ""
            TextBoxMetodo_5.Text = ""
            TextBoxMetodo_6.Text = ""
            TextBoxMetodo_7.Text = ""
            TextBoxMetodo_8.Text = ""
            TextBoxMetodo_9.Text = ""
            TextBoxMetodo_10.Text = ""
            TextBoxMetodo_11.Text = ""
            TextBoxMetodo_12.Text = ""

            TextBoxTempo_1.Text = ""
            TextBoxTempo_2.Text = ""
            TextBoxTempo_3.Text = ""
            TextBoxTempo_4.Text = ""
            TextBoxTempo_5.Text = ""
            TextBoxTempo_6.Text = ""
            TextBoxTempo_7.Text = ""
            TextBoxTempo_8.Text = ""
            TextBoxTempo_9.Text = ""
            TextBoxTempo_10.Text = ""
            TextBoxTempo_11.Text = ""
            TextBoxTempo_12.Text = ""

            ' Blank date masks fail IsDate, so after a reset no inizio or fine entry is copied.
            MaskedTextBoxInizio_1.Text = ""
            MaskedTextBoxInizio_2.Text = ""
            MaskedTextBoxInizio_3.Text = ""
            MaskedTextBoxInizio_4.Text = ""
            MaskedTextBoxInizio_5.Text = ""
            MaskedTextBoxInizio_6.Text = ""
            MaskedTextBoxInizio_7.Text = ""
            MaskedTextBoxInizio_8.Text = ""
            MaskedTextBoxInizio_9.Text = ""
            MaskedTextBoxInizio_10.Text = ""
            MaskedTextBoxInizio_11.Text = ""
            MaskedTextBoxInizio_12.Text = ""

            ' The end-date masks are cleared the same way as the start-date masks.
            MaskedTextBoxFine_1.Text = ""
            MaskedTextBoxFine_2.Text = ""
            MaskedTextBoxFine_3.Text = ""
            MaskedTextBoxFine_4.Text = ""
            MaskedTextBoxFine_5.Text = ""
            MaskedTextBoxFine_6.Text = ""
            MaskedTextBoxFine_7.Text = ""
            MaskedTextBoxFine_8.Text = ""
            MaskedTextBoxFine_9.Text = ""
            MaskedTextBoxFine_10.Text = ""
            MaskedTextBoxFine_11.Text = ""
            MaskedTextBoxFine_12.Text = ""
        Catch ex As Exception
            ' Any failure while clearing is reported, so a control that throws stops the rest of
            ' the clearing but does not crash the form.
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

End Class
