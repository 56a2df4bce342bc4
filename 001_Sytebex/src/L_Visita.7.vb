' Handles part of the visit form's events. Lookup buttons fill symptom fields. Two grids list
' exams and questionnaires, and their Codice column is a 1-based position in the shared
' _elencoEsami list; buttons open, print or restate those entries, and CaricaGriglia then redraws
' the grids. Label clicks show localized help through Legenda, edits to the weight, height and
' smoking fields recompute derived values, and toolbar buttons move to the previous or next visit
' or save and close. Each handler catches its own exceptions and passes them to ExceptionMessage,
' so a failure leaves the form open. Option Strict Off lets the Object values of grid cells
' convert to Integer implicitly.
Option Strict Off
Option Explicit On

Partial Public Class L_Visita
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The looked-up text replaces TextBoxSintomi9 only when esito is 0; any other result leaves
    ''' the field as it was.
    ''' </summary>
    Private Sub ButtonLookupSintomi9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLookupSintomi9.Click
        Try

            Dim Cascata As resCascata
            Cascata = goCascata(TipoCascata.L, "", "800", False)
            If Cascata.esito = 0 Then TextBoxSintomi9.Text = Cascata.testo

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as the previous button, but the result goes to TextBoxSintomi10.
    ''' </summary>
    Private Sub ButtonLookupSintomi10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLookupSintomi10.Click
        Try

            Dim Cascata As resCascata
            Cascata = goCascata(TipoCascata.L, "", "800", False)
            If Cascata.esito = 0 Then TextBoxSintomi10.Text = Cascata.testo

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Inverts the selection of every exam row rather than selecting all: with rows 1 and 3 of four
    ''' selected, rows 2 and 4 end up selected.
    ''' </summary>
    Private Sub ButtonSelezionaE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSelezionaE.Click
        Try

            For i As Integer = 0 To DataGridEsami.Rows.Count - 1
                DataGridEsami.Rows(i).Selected = Not DataGridEsami.Rows(i).Selected
            Next

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same inversion, for the questionnaire grid.
    ''' </summary>
    Private Sub ButtonSelezionaQ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSelezionaQ.Click
        Try

            For i As Integer = 0 To DataGridQuestionari.Rows.Count - 1
                DataGridQuestionari.Rows(i).Selected = Not DataGridQuestionari.Rows(i).Selected
            Next

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens only the first selected row. With no selection codiceEQ stays 0, so the guard below
    ''' skips ApriEQ.
    ''' </summary>
    Private Sub ButtonApriE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonApriE.Click
        Dim codiceEQ As Integer = 0

        Try

            ' Codice comes back as Object and is converted to Integer implicitly; a value that
            ' can't convert raises an exception, which the Catch below reports.
            If DataGridEsami.SelectedRows.Count > 0 Then codiceEQ = DataGridEsami.SelectedRows(0).Cells("Codice").Value
            If codiceEQ > 0 Then ApriEQ(codiceEQ)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Questionnaire counterpart of ButtonApriE_Click; both grids index the same _elencoEsami list.
    ''' </summary>
    Private Sub ButtonApriQ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonApriQ.Click
        Dim codiceEQ As Integer = 0

        Try

            If DataGridQuestionari.SelectedRows.Count > 0 Then codiceEQ = DataGridQuestionari.SelectedRows(0).Cells("Codice").Value
            If codiceEQ > 0 Then ApriEQ(codiceEQ)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows one entry of _elencoEsami in a modal L_VisitaEsame and writes it back if edits were
    ''' allowed. codiceEQ is the 1-based Codice from the grid, so Codice 3 maps to _elencoEsami(2).
    ''' </summary>
    Private Sub ApriEQ(ByVal codiceEQ As Integer)
        Try

            Dim finestra As L_VisitaEsame

            finestra = New L_VisitaEsame
            ' Entries of tipo "E" are read-only for users whose Tipo is greater than
            ' Amministratore. All other entries are editable only while the form's _stato is
            ' "edit". And evaluates both operands, not just the first.
            If _elencoEsami(codiceEQ - 1).tipo = "E" And actUser.Tipo > TipoUtente.Amministratore Then
                finestra.editabile = False
            Else
                finestra.editabile = _stato = "edit"
            End If
            finestra.etichetta = Me.Text
            finestra.actEsame = _elencoEsami(codiceEQ - 1)
            finestra.ShowDialog(Me)
            ' Changes are copied back and the grids reloaded only when the window was editable, so
            ' anything altered in a read-only window is discarded.
            If finestra.editabile Then
                _elencoEsami(codiceEQ - 1) = finestra.actEsame
                CaricaGriglia()
            End If
            ' ShowDialog does not dispose the form when it closes, so it is released here after
            ' its actEsame has been read.
            finestra.Dispose()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints each selected questionnaire separately; nothing happens while the form's codice is 0.
    ''' </summary>
    Private Sub ButtonStampaQ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonStampaQ.Click
        Dim codiceEQ As Integer = 0

        Try

            If codice = 0 Then Exit Sub
            For i As Integer = 0 To DataGridQuestionari.Rows.Count - 1
                If DataGridQuestionari.Rows(i).Selected Then
                    ' Unlike ApriEQ, stampaSingola receives the zero-based index: Codice 3 is
                    ' passed as 2.
                    codiceEQ = DataGridQuestionari.Rows(i).Cells("Codice").Value - 1
                    stampaSingola(TipoStampa.questionario, codice, codiceEQ, True, False)
                End If
            Next

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking either grid behaves like that grid's Apri button.
    ''' </summary>
    Private Sub DataGridEsami_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridEsami.DoubleClick
        ButtonApriE_Click(sender, e)
    End Sub

    Private Sub DataGridQuestionari_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridQuestionari.DoubleClick
        ButtonApriQ_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Applies the state chosen in ComboBoxStatoEsame to every selected exam and questionnaire,
    ''' then redraws both grids. The local codice hides the form-level codice that the print handler
    ''' tests.
    ''' </summary>
    Private Sub ButtonStatoEsame_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonStatoEsame.Click
        Dim codice As Integer = 0
        Dim nuovoStato As Short

        Try

            ' SelectedIndex is -1 when nothing is chosen, and that value is stored as it is.
            nuovoStato = ComboBoxStatoEsame.SelectedIndex
            For i As Integer = 0 To DataGridEsami.Rows.Count - 1
                If DataGridEsami.Rows(i).Selected Then
                    ' The check runs before the first selected exam is changed, so a denied user
                    ' alters no exam. Exit For leaves only this loop, and the questionnaire loop
                    ' below still runs.
                    If actUser.Tipo > TipoUtente.Amministratore Then
                        Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                        Exit For
                    End If
                    codice = DataGridEsami.Rows(i).Cells("Codice").Value - 1
                    _elencoEsami(codice).stato = nuovoStato
                End If
            Next
            For i As Integer = 0 To DataGridQuestionari.Rows.Count - 1
                If DataGridQuestionari.Rows(i).Selected Then
                    codice = DataGridQuestionari.Rows(i).Cells("Codice").Value - 1
                    _elencoEsami(codice).stato = nuovoStato
                End If
            Next

            CaricaGriglia()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button losing the check and the one gaining it; testing
    ''' Checked makes visualizzaRI run once per switch.
    ''' </summary>
    Private Sub RadioButtonRischi_0_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonRischi_0.CheckedChanged
        If RadioButtonRischi_0.Checked Then visualizzaRI()
    End Sub

    Private Sub RadioButtonRischi_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonRischi_1.CheckedChanged
        If RadioButtonRischi_1.Checked Then visualizzaRI()
    End Sub

    Private Sub RadioButtonRischi_2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonRischi_2.CheckedChanged
        If RadioButtonRischi_2.Checked Then visualizzaRI()
    End Sub

    Private Sub RadioButtonRischi_3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonRischi_3.CheckedChanged
        If RadioButtonRischi_3.Checked Then visualizzaRI()
    End Sub

    Private Sub RadioButtonRischi_4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonRischi_4.CheckedChanged
        If RadioButtonRischi_4.Checked Then visualizzaRI()
    End Sub

    Private Sub RadioButtonRischi_5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButtonRischi_5.CheckedChanged
        If RadioButtonRischi_5.Checked Then visualizzaRI()
    End Sub

    ''' <summary>
    ''' Builds a localized help message naming the prints that include the conclusions text and
    ''' shows it through Legenda.
    ''' </summary>
    Private Sub LabelConclusioni_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelConclusioni.Click
        Dim testo As String = ""

        Try

            testo = systemDB.VociLingua(5665, LabelConclusioni.Text)
            testo &= vbCrLf & systemDB.VociLingua(9999, "Testo incluso nelle seguenti stampe") & ":"
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Visita")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Documento Sanitario Personale")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Cartella Sanitaria e di Rischio 81/2008")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Cartella Sanitaria e di Rischio - versione precedente")
            Legenda(testo, "")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LabelConsigli_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelConsigli.Click
        Dim testo As String = ""

        Try

            testo = systemDB.VociLingua(5159, LabelConsigli.Text)
            testo &= vbCrLf & systemDB.VociLingua(9999, "Testo incluso nelle seguenti stampe") & ":"
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Visita")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Documento Sanitario Personale")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Cartella Sanitaria e di Rischio 81/2008")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Cartella Sanitaria e di Rischio - versione precedente")
            Legenda(testo, "")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the two handlers above, but the notes text also appears in the fitness
    ''' certificate, so that print is listed first.
    ''' </summary>
    Private Sub LabelNote_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelNote.Click
        Dim testo As String = ""

        Try

            testo = systemDB.VociLingua(9999, LabelNote.Text)
            testo &= vbCrLf & systemDB.VociLingua(9999, "Testo incluso nelle seguenti stampe") & ":"
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Certificato di idoneità")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Visita")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Documento Sanitario Personale")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Cartella Sanitaria e di Rischio 81/2008")
            testo &= vbCrLf & " - " & systemDB.VociLingua(9999, "Cartella Sanitaria e di Rischio - versione precedente")
            Legenda(testo, "")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Comments are reported as absent from every print.
    ''' </summary>
    Private Sub LabelCommenti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCommenti.Click
        Dim testo As String = ""

        Try

            testo = systemDB.VociLingua(9999, LabelCommenti.Text)
            testo &= vbCrLf & systemDB.VociLingua(9999, "Testo non incluso nelle stampe")
            Legenda(testo, "")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes BMI on each change to weight or height, including partly typed values.
    ''' </summary>
    Private Sub MaskedTextBoxPeso_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBoxPeso.TextChanged
        aggiornaBMI()
    End Sub

    Private Sub MaskedTextBoxAltezza_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBoxAltezza.TextChanged
        aggiornaBMI()
    End Sub

    ''' <summary>
    ''' Opens the worker's record only when codiceLavoratore holds a positive code.
    ''' </summary>
    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        Try

            If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the previous visit first, then closes this form through the Exit handler. When
    ''' _codPrev is not positive it only beeps.
    ''' </summary>
    Private Sub PrecedenteToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrecedenteToolStripButton.Click
        Try

            If _codPrev > 0 Then
                ApriScheda("L_Visita", _codPrev, 0, 0, "")
                mnuDocumento_Esci_Click(sender, e)
            Else
                Beep()
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the previous-visit button, using _codNext.
    ''' </summary>
    Private Sub SuccessivoToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SuccessivoToolStripButton.Click
        Try

            If _codNext > 0 Then
                ApriScheda("L_Visita", _codNext, 0, 0, "")
                mnuDocumento_Esci_Click(sender, e)
            Else
                Beep()
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes only when _modificato is False after the save, so a save that leaves the form marked
    ''' as modified keeps it open.
    ''' </summary>
    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalvaEsciToolStripButton.Click
        Try

            SalvaToolStripButton_Click(sender, e)
            If Not _modificato Then mnuDocumento_Esci_Click(sender, e)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Opens L_AnamPatRem with 0 as its record code and the current worker's code as the next
    ''' argument.
    ''' </summary>
    Private Sub ButtonInserisciAnamPat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonInserisciAnamPat.Click
        Try

            ApriScheda("L_AnamPatRem", 0, codiceLavoratore, 0, "")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The pack-year value is recalculated whenever cigarettes per day or years of smoking change.
    ''' </summary>
    Private Sub MaskedTextBoxFumoNumSigG_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBoxFumoNumSigG.TextChanged
        aggiornaPackYear()
    End Sub

    Private Sub MaskedTextBoxFumoAnni_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MaskedTextBoxFumoAnni.TextChanged
        aggiornaPackYear()
    End Sub

End Class
