' Prepares a form that shows one record linked to a worker, either as a new record in edit mode or
' as an existing record in read-only mode. Aggiorna drives the sequence: it fills the fixed
' combos, loads the record or a template, sets the mode and the window title. RiempiCombo binds
' the company list and builds the Contratto and Orario lists from numbered glossary entries.
' RiempiComboSubDitta rebinds the group and task combos for the currently selected company and
' stores that company in _codiceDitta. The _formAttivo flag is cleared while combos are rebound
' and set again afterwards.
Imports System.Globalization.CultureInfo
Imports System.Data.OleDb

Partial Public Class L_AnamLav
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer controls; WithEvents lets handlers bind to their events with Handles clauses. The
    ''' exam text boxes run from 1 to 7, while the months masked boxes run from 1 to 6.
    ''' </summary>
    Friend WithEvents ButtonLookupEsame7 As System.Windows.Forms.Button
    Friend WithEvents TextBoxEsame7 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonLookupEsame6 As System.Windows.Forms.Button
    Friend WithEvents TextBoxEsame6 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonLookupEsame5 As System.Windows.Forms.Button
    Friend WithEvents TextBoxEsame5 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonLookupEsame4 As System.Windows.Forms.Button
    Friend WithEvents TextBoxEsame4 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonLookupEsame3 As System.Windows.Forms.Button
    Friend WithEvents TextBoxEsame3 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ButtonLookupEsame2 As System.Windows.Forms.Button
    Friend WithEvents TextBoxEsame2 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LabelMesi As System.Windows.Forms.Label
    Friend WithEvents ButtonLookupEsame1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxEsame1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCommenti As System.Windows.Forms.TextBox
    Friend WithEvents LabelCommenti As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonApriDitta As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDocumento_ApriLavoratore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrecedenteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SuccessivoToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaEsciToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBoxAltraExp As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxEmail As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents TextBoxResponsabile As System.Windows.Forms.TextBox
    Friend WithEvents LabelResponsabile As System.Windows.Forms.Label
    Friend WithEvents TextBoxPostazione As System.Windows.Forms.TextBox
    Friend WithEvents LabelPostazione As System.Windows.Forms.Label
    Friend WithEvents ButtonSendMail As System.Windows.Forms.Button

    ''' <summary>
    ''' Refreshes the whole form from codice, codiceModello and codiceLavoratore, showing a progress
    ''' bar for the duration.
    ''' </summary>
    Public Sub Aggiorna()
        Try
            ' The Finally block turns the progress bar off on every path, including after an
            ' exception.
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            MainMenu.ProgressBar_Incrementa()

            ' Carica le combo
            _formAttivo = False
            ' RiempiCombo catches its own exceptions, so _formAttivo is always set back to True
            ' here.
            RiempiCombo()
            _formAttivo = True
            ' Edit mode never calls CalcolaCodiciAdiacenti, so zeroing these keeps previous and
            ' next codes from an earlier call from surviving into a new record.
            _codPrev = 0
            _codNext = 0

            MainMenu.ProgressBar_Incrementa()

            ' A codice of 0 means a new record; any other value is an existing record opened
            ' read-only.
            If codice = 0 Then

                ' MODO EDIT 
                _editabile = True
                ' A non-zero codiceModello fills the controls from that record, used as a template
                ' for the new one.
                If codiceModello <> 0 Then
                    ' c'è un modello
                    Carica(codiceModello)
                    ' When no record is being replaced, the copied dates are overwritten: the
                    ' start date becomes today and the end date is left blank.
                    If _codiceDaSostituire = 0 Then
                        ' This sets today's date, without its time, whatever the culture's date
                        ' format.
                        DateTimePickerDataInizio.Value = Now.Date
                        MaskedTextBoxDataFine.Text = ""
                    End If
                Else
                    ' nessun modello
                    _recordAttivo = True
                    ' Only this path sets _recordAttivo explicitly; in the template path it keeps
                    ' whatever value it had after Carica.
                    Reset()
                End If

                MainMenu.ProgressBar_Incrementa()
                CambiaStato("edit")

            Else

                ' MODO READONLY 
                _editabile = False
                Carica(codice) ' Carica il contenuto nei controlli
                ' _codPrev and _codNext reach this call already zeroed, together with the worker
                ' and record codes.
                CalcolaCodiciAdiacenti("L_AnamLav", codiceLavoratore, codice, _codPrev, _codNext)

                MainMenu.ProgressBar_Incrementa()
                CambiaStato("readOnly")
            End If

            ' Runs after CambiaStato, once the mode for the controls has been chosen.
            LeggiLabel()

            'Cambio il titolo della finestra
            Me.Text = Me.Text & " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)

            ' An inactive record gets an extra suffix, so the title reads as base text, the worker
            ' attribute, then the removed marker.
            If Not _recordAttivo Then Me.Text &= " - " & systemDB.VociLingua(9999, "RIMOSSO")

            MainMenu.ProgressBar_Incrementa()

        Catch ex As Exception
            ' The error is reported and not rethrown, so callers do not see a failure.
            ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    Private Sub RiempiCombo()
        Dim tabDitte As New DataTable
        Dim tabContratto As New DataTable
        Dim tabOrario As New DataTable
        Dim dvDitte As New DataView
        Dim dvContratto As New DataView
        Dim dvOrario As New DataView
        Try
            ' Companies come back as a table and are shown sorted by RagSoc through its default
            ' view.
            tabDitte = archivioDB.GetDataTable("ListaDitteConLav_altro", "", 0, #1/1/1900#)
            dvDitte = tabDitte.DefaultView
            dvDitte.Sort = "RagSoc"
            With ComboBoxDitta
                .DataSource = dvDitte
                .ValueMember = "Codice" ' DataTextField e DataValueMember sono in inverso rispetto alla comboBox
                .DisplayMember = "RagSoc"
            End With

            ' come sopra per ogni voce prevista dal glossario
            With tabContratto
                ' Built in memory: Codice is the glossary position and Descrizione its text.
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' Row 0 is the "not defined" choice, so a stored code of 0 still has an item to
                ' select.
                Dim miaRiga As DataRow = .NewRow
                miaRiga("Codice") = 0
                miaRiga("Descrizione") = systemDB.VociLingua(9999, "< n.d. >")
                .Rows.Add(miaRiga)

                ' Index -1 returns the number of entries; indexes 1 to n return their texts. For
                ' example, a count of 3 gives rows with codes 0, 1, 2 and 3. A count of 0 leaves
                ' only the placeholder.
                Dim numVociGlossario As Integer = CInt(systemDB.VociLinguaElenco("Contratto", -1))
                For i As Integer = 1 To numVociGlossario
                    miaRiga = .NewRow
                    miaRiga("Codice") = i
                    miaRiga("Descrizione") = systemDB.VociLinguaElenco("Contratto", i)

                    .Rows.Add(miaRiga)
                Next
            End With
            dvContratto = tabContratto.DefaultView
            ' Sorting changes only the display order. The codes stay tied to glossary positions,
            ' and the placeholder is sorted by its text like the other rows.
            dvContratto.Sort = "Descrizione"
            With ComboBoxContratto
                .DataSource = dvContratto
                .ValueMember = "Codice" ' DataTextField e DataValueMember sono in inverso rispetto alla comboBox
                .DisplayMember = "Descrizione"
            End With

            ' come sopra per ogni voce prevista dal glossario
            With tabOrario
                ' Same scheme as Contratto, using the Orario glossary.
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                Dim miaRiga As DataRow = .NewRow
                miaRiga("Codice") = 0
                miaRiga("Descrizione") = systemDB.VociLingua(9999, "< n.d. >")
                .Rows.Add(miaRiga)

                Dim numVociGlossario As Integer = CInt(systemDB.VociLinguaElenco("Orario", -1))
                For i As Integer = 1 To numVociGlossario
                    miaRiga = .NewRow
                    miaRiga("Codice") = i
                    miaRiga("Descrizione") = systemDB.VociLinguaElenco("Orario", i)
                    .Rows.Add(miaRiga)
                Next
            End With
            dvOrario = tabOrario.DefaultView
            dvOrario.Sort = "Descrizione"
            With ComboBoxOrario
                .DataSource = dvOrario
                .ValueMember = "Codice" ' DataTextField e DataValueMember sono in inverso rispetto alla comboBox
                .DisplayMember = "Descrizione"
            End With


        Catch ex As Exception
            ' A failure part way through leaves the combos that come after it unbound.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Must run after ComboBoxDitta has a selection, because both lists depend on that company.
    ''' </summary>
    Private Sub RiempiComboSubDitta()
        Dim tabGruppo As New DataTable
        Dim tabMansione As New DataTable
        Dim codDitta As Integer = 0

        Try
            'carica comboGruppo
            If CInt(ComboBoxDitta.SelectedValue) <= 0 Then codDitta = 0 Else codDitta = CInt(ComboBoxDitta.SelectedValue)
            _codiceDitta = codDitta
            ' The company code is passed as a string; with code 0 the lists are whatever the query
            ' returns for that value.
            tabGruppo = archivioDB.GetDataTable("ListaGruppiDitta", codDitta.ToString(), 0, #1/1/1900#)

            With ComboBoxGruppo
                .DataSource = tabGruppo
                .ValueMember = "Codice" ' DataTextField e DataValueMember sono in inverso rispetto alla comboBox
                .DisplayMember = "Gruppo"
            End With


            'carica comboMansione
            tabMansione = archivioDB.GetDataTable("ListaMansioniDitta", codDitta.ToString(), 0, #1/1/1900#)

            With ComboBoxMansione
                ' The flag is cleared only while DataSource and ValueMember are set, and is
                ' restored before DisplayMember is assigned.
                _formAttivo = False
                .DataSource = tabMansione
                .ValueMember = "Codice"
                _formAttivo = True
                .DisplayMember = "Mansione"

                ' Setting the index to -1 and then to 0 forces a selection change even when the
                ' index was already 0, so the first task is always reselected.
                If (.Items.Count > 0) Then ' la ComboMansione è diversa dalle altre in  funzioneRiempiCombo()
                    .SelectedIndex = -1
                    .SelectedIndex = 0
                Else
                    ' è diversa dalle altre Combo
                    .Text = ""
                    ' With no tasks, the text is blanked and resetProtocollo clears whatever
                    ' depends on the task.
                    resetProtocollo()
                End If
            End With

        Catch ex As Exception
            ' Reported without rethrowing, so _codiceDitta may already hold the new company when a
            ' later step fails.
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
