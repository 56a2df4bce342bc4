' Loads one work-history record of a worker into the form, lets the user edit its risk list and
' its twelve-slot exam protocol, and moves between neighbouring records. Carica reads the record
' through archivioDB, turns the sentinel values "@@@@@", -99 and 1900-01-01 into empty fields,
' then calls CaricaGriglia to draw the risk grid from _elencoRischi. That list is the shared
' state: the role lookup and the add, open and delete buttons change it, and each then rebuilds
' the grid. The grid's hidden Codice column holds each row's position in the list. The exam text
' boxes, the month boxes and _codiceEsame are parallel by slot 0 to 11, so the standard-protocol
' button and the per-slot lookups must keep all three in step.
Imports System.Data.SqlClient
Imports System.Data
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class L_AnamLav
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stored as the record key of each new risk in ButtonAdd_Click; it is set outside the code
    ''' shown.
    ''' </summary>
    Public codice As Integer
    ''' <summary>
    ''' Set by Carica from the loaded record; the worker card opens only when this is positive.
    ''' </summary>
    Public codiceLavoratore As Integer
    Public codiceModello As Integer
    ''' <summary>
    ''' Company code of the loaded record; ButtonApriDitta_Click opens the company card only when it
    ''' is positive.
    ''' </summary>
    Private _codiceDitta As Integer
    Private _editabile As Boolean
    ''' <summary>
    ''' Not read or written by any method shown.
    ''' </summary>
    Private _codiceDaSostituire As Integer
    ''' <summary>
    ''' Not read or written by any method shown.
    ''' </summary>
    Private _flagGruppi As Boolean

    ''' <summary>
    ''' Keys of the neighbouring records; a value of zero or less makes the matching toolbar button
    ''' beep instead of navigating.
    ''' </summary>
    Private _codPrev As Integer
    Private _codNext As Integer
    ''' <summary>
    ''' Only the value "edit" is tested: it unlocks the other-company box and makes the risk dialogs
    ''' editable.
    ''' </summary>
    Private _stato As String
    ''' <summary>
    ''' The combo change handlers do their work only while this is True, so combos filled in code
    ''' while it is False do not clear or refill dependent fields.
    ''' </summary>
    Private _formAttivo As Boolean
    ''' <summary>
    ''' Read after saving: the form closes only if this is False at that point.
    ''' </summary>
    Private _modificato As Boolean
    ''' <summary>
    ''' Set by Carica from the record's attivo flag; no other method shown reads it.
    ''' </summary>
    Private _recordAttivo As Boolean

    ''' <summary>
    ''' Row i of the risk grid stands for item i of this list, because CaricaGriglia writes i into
    ''' the hidden Codice column.
    ''' </summary>
    Private _elencoRischi As New List(Of Record_Rischi)
    ''' <summary>
    ''' Slot i pairs with TextBoxEsame(i+1) and MaskedTextBoxMesi(i+1); Carica and the
    ''' standard-protocol button reset every slot to "", and only the lookups or the protocol refill
    ''' set them.
    ''' </summary>
    Private _codiceEsame(11) As String   ' array di 12 elementi che contiene l'ID dell' Esame attribuito alla ennesima controparte della riga protocollo

    Friend WithEvents DateTimePickerDataInizio As System.Windows.Forms.DateTimePicker
    Friend WithEvents MaskedTextBoxDataFine As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ComboBoxDitta As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxAltraDitta As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxOrario As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxContratto As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxGruppo As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxSede As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxMansione As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewRischi As System.Windows.Forms.DataGridView
    Friend WithEvents MaskedTextBoxMesi12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBoxEsame12 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBoxEsame11 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBoxEsame10 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBoxEsame9 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBoxEsame8 As System.Windows.Forms.TextBox
    Friend WithEvents MaskedTextBoxMesi7 As System.Windows.Forms.MaskedTextBox

    ''' <summary>
    ''' Fills every control from the record with the given key, then builds the risk grid;
    ''' exceptions are reported, and a failure partway leaves the controls partly filled.
    ''' </summary>
    Private Sub Carica(ByVal codice As Integer)
        Dim rec As Record_Lav_AnamLav = Nothing
        Dim i As Integer

        Try
            'carico i dati del record corrente
            rec = archivioDB.Table_LavAnamLav_Get(codice, True)
            ' The second "=" is a comparison, so the flag is True only when attivo is exactly "S".
            _recordAttivo = rec.attivo = "S"
            Me.codiceLavoratore = rec.codLav

            _codiceDitta = rec.codDitta
            Me.DateTimePickerDataInizio.Value = rec.inizio.Date

            ' 1900-01-01 marks a record with no end date and shows as an empty box; any other date
            ' is written as day/month/four-digit year.
            If rec.fine <> New DateTime(1900, 1, 1) Then
                MaskedTextBoxDataFine.Text = CDate(rec.fine).ToString("dd/MM/yyyy")
            Else
                MaskedTextBoxDataFine.Text = ""
            End If
            ComboBoxDitta.SelectedValue = rec.codDitta
            ' For these text boxes "@@@@@" leaves the current text untouched rather than clearing
            ' it, unlike the role and exam fields, which are set to "".
            If rec.descrDitta <> "@@@@@" Then
                TextBoxAltraDitta.Text = rec.descrDitta
            End If
            If rec.sede <> "@@@@@" Then TextBoxSede.Text = rec.sede
            If rec.postazione <> "@@@@@" Then TextBoxPostazione.Text = rec.postazione
            If rec.responsabile <> "@@@@@" Then TextBoxResponsabile.Text = rec.responsabile
            If rec.email <> "@@@@@" Then TextBoxEmail.Text = rec.email

            ' The combos are positioned by value, so a code missing from a combo's list leaves
            ' that combo without the intended selection.
            ComboBoxGruppo.SelectedValue = rec.codGruppo
            ComboBoxContratto.SelectedValue = rec.codContratto
            ComboBoxOrario.SelectedValue = rec.codOrario
            If rec.mansione <> "@@@@@" Then ComboBoxMansione.Text = rec.mansione Else ComboBoxMansione.Text = ""

            ' Checked only when altraExp is exactly "S"; any other value unchecks it.
            CheckBoxAltraExp.Checked = rec.altraExp = "S"


            ' esami is zero-based and the boxes one-based: esami(0) goes to TextBoxEsame1 and
            ' esami(11) to TextBoxEsame12; "@@@@@" shows as empty.
            If rec.esami(0) <> "@@@@@" Then TextBoxEsame1.Text = rec.esami(0) Else TextBoxEsame1.Text = ""
            If rec.esami(1) <> "@@@@@" Then TextBoxEsame2.Text = rec.esami(1) Else TextBoxEsame2.Text = ""
            If rec.esami(2) <> "@@@@@" Then TextBoxEsame3.Text = rec.esami(2) Else TextBoxEsame3.Text = ""
            If rec.esami(3) <> "@@@@@" Then TextBoxEsame4.Text = rec.esami(3) Else TextBoxEsame4.Text = ""
            If rec.esami(4) <> "@@@@@" Then TextBoxEsame5.Text = rec.esami(4) Else TextBoxEsame5.Text = ""
            If rec.esami(5) <> "@@@@@" Then TextBoxEsame6.Text = rec.esami(5) Else TextBoxEsame6.Text = ""
            If rec.esami(6) <> "@@@@@" Then TextBoxEsame7.Text = rec.esami(6) Else TextBoxEsame7.Text = ""
            If rec.esami(7) <> "@@@@@" Then TextBoxEsame8.Text = rec.esami(7) Else TextBoxEsame8.Text = ""
            If rec.esami(8) <> "@@@@@" Then TextBoxEsame9.Text = rec.esami(8) Else TextBoxEsame9.Text = ""
            If rec.esami(9) <> "@@@@@" Then TextBoxEsame10.Text = rec.esami(9) Else TextBoxEsame10.Text = ""
            If rec.esami(10) <> "@@@@@" Then TextBoxEsame11.Text = rec.esami(10) Else TextBoxEsame11.Text = ""
            If rec.esami(11) <> "@@@@@" Then TextBoxEsame12.Text = rec.esami(11) Else TextBoxEsame12.Text = ""

            ' -99 marks an unset period and shows as an empty box; every other number, 0 included,
            ' is shown as is, and the legend under LabelMesi gives 0 its own meaning.
            If rec.periodi(0) <> -99 Then MaskedTextBoxMesi1.Text = rec.periodi(0).ToString Else MaskedTextBoxMesi1.Text = ""
            If rec.periodi(1) <> -99 Then MaskedTextBoxMesi2.Text = rec.periodi(1).ToString Else MaskedTextBoxMesi2.Text = ""
            If rec.periodi(2) <> -99 Then MaskedTextBoxMesi3.Text = rec.periodi(2).ToString Else MaskedTextBoxMesi3.Text = ""
            If rec.periodi(3) <> -99 Then MaskedTextBoxMesi4.Text = rec.periodi(3).ToString Else MaskedTextBoxMesi4.Text = ""
            If rec.periodi(4) <> -99 Then MaskedTextBoxMesi5.Text = rec.periodi(4).ToString Else MaskedTextBoxMesi5.Text = ""
            If rec.periodi(5) <> -99 Then MaskedTextBoxMesi6.Text = rec.periodi(5).ToString Else MaskedTextBoxMesi6.Text = ""
            If rec.periodi(6) <> -99 Then MaskedTextBoxMesi7.Text = rec.periodi(6).ToString Else MaskedTextBoxMesi7.Text = ""
            If rec.periodi(7) <> -99 Then MaskedTextBoxMesi8.Text = rec.periodi(7).ToString Else MaskedTextBoxMesi8.Text = ""
            If rec.periodi(8) <> -99 Then MaskedTextBoxMesi9.Text = rec.periodi(8).ToString Else MaskedTextBoxMesi9.Text = ""
            If rec.periodi(9) <> -99 Then MaskedTextBoxMesi10.Text = rec.periodi(9).ToString Else MaskedTextBoxMesi10.Text = ""
            If rec.periodi(10) <> -99 Then MaskedTextBoxMesi11.Text = rec.periodi(10).ToString Else MaskedTextBoxMesi11.Text = ""
            If rec.periodi(11) <> -99 Then MaskedTextBoxMesi12.Text = rec.periodi(11).ToString Else MaskedTextBoxMesi12.Text = ""

            ' As with the other text boxes, "@@@@@" leaves the comments box as it was.
            If rec.commenti <> "@@@@@" Then TextBoxCommenti.Text = rec.commenti

            ' The form now works on the record's own list object, so the add, open and delete
            ' buttons change that list directly.
            _elencoRischi = rec.elencoRischi

            ' inizializzazioni attributi form a livello di classe
            For i = 0 To 11
                ' The exam codes are blanked even though the boxes show descriptions, so after a
                ' load a slot has a code only once a lookup or the standard protocol sets it.
                _codiceEsame(i) = ""
            Next

            ' carico rischi associati al lavoratore
            CaricaGriglia()


        Catch EX As Exception
            ' Errors are only shown to the user; nothing loaded so far is rolled back.
            ExceptionMessage(EX)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch from _elencoRischi; it must run after every change to the
    ''' list, or the row indices read back by the open and delete buttons would point at the wrong
    ''' item.
    ''' </summary>
    Private Sub CaricaGriglia()
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i As Integer

        Try
            ' A fresh table is bound on every call, so columns and header text are set again each
            ' time.
            dt.Columns.Add("Codice", Type.GetType("System.Int32"))
            dt.Columns.Add("Rischio", Type.GetType("System.String"))

            For i = 0 To _elencoRischi.Count - 1
                dr = dt.NewRow
                ' The list position, not a database key: with three risks the rows get 0, 1 and 2,
                ' and after deleting the middle one the rebuild numbers the remaining two 0 and 1.
                dr("Codice") = i
                dr("Rischio") = _elencoRischi(i).rischio
                dt.Rows.Add(dr)
            Next

            ' dt is created at the top of the method, so this branch always runs.
            If Not dt Is Nothing Then
                DataGridViewRischi.DataSource = dt
                ' The header text comes from VociLingua so it follows the interface language.
                DataGridViewRischi.Columns("Rischio").HeaderText = systemDB.VociLingua(9999, "Rischio")
            End If
            ' Hidden so the user sees only the risk text while the index stays available to the
            ' handlers.
            DataGridViewRischi.Columns("Codice").Visible = False
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try

    End Sub
    ''' <summary>
    ''' Any change while the form is active clears the other-company text and locks it.
    ''' </summary>
    Private Sub ComboBoxDitta_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDitta.SelectedIndexChanged
        If _formAttivo Then
            TextBoxAltraDitta.Text = ""
            TextBoxAltraDitta.ReadOnly = True
            ' Only the first entry of the list unlocks free-text entry, and only in edit state.
            If ComboBoxDitta.SelectedIndex = 0 Then
                If _stato = "edit" Then
                    TextBoxAltraDitta.ReadOnly = False
                End If
            End If

            ' Runs on every active selection change, after the box's read-only state has been set.
            RiempiComboSubDitta()
        End If
    End Sub

    Private Sub ComboBoxMansione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMansione.SelectedIndexChanged
        If _formAttivo Then
            ' Runs only while the form is active, so setting the role text in Carica or in the
            ' lookup does not trigger it unless the form is already active.
            RiempoComboSubMansione()
        End If
    End Sub

    ''' <summary>
    ''' Picks a role from a cascading lookup and replaces the worker's whole risk list with the
    ''' risks tied to that role, then recomputes the standard exam protocol.
    ''' </summary>
    Private Sub ButtonLookupMansioneProfiliRischio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupMansioneProfiliRischio.Click
        Dim res As resCascata
        Dim indice As Integer
        Dim elencoProfiliRischio As New List(Of Record_Rischi)
        Dim rischio As Record_Rischi

        Try
            res = goCascata(TipoCascata.LM, "", "3", False)
            ' Only esito 0 with codice2 "M" is acted on; any other result leaves the form
            ' unchanged.
            If res.esito = 0 Then
                If res.codice2 = "M" Then
                    ComboBoxMansione.Text = res.testo
                    ' If codice1 is not numeric, the role text has already changed but the risk
                    ' list and protocol stay as they were.
                    If IsNumeric(res.codice1) = True Then
                        ' Clearing first means risks the user added by hand are lost when a role
                        ' is chosen.
                        _elencoRischi.Clear()
                        indice = CInt(res.codice1)
                        elencoProfiliRischio = systemDB.getRischiMansione(indice, 0)
                        ' memorizzo elenco rischi-mansione equivale ad elenco rischi del lavoratore
                        For Each rischio In elencoProfiliRischio
                            ' Each role risk is tagged "L", the same type ButtonAdd_Click gives to
                            ' hand-added risks, so both kinds look alike in the list.
                            rischio.tipo = "L"
                            _elencoRischi.Add(rischio)
                        Next
                        ' The grid is redrawn before the protocol is recomputed; the protocol
                        ' reads _elencoRischi, so it must run after the list is replaced.
                        CaricaGriglia()
                        ' aggiorno protocollo standard
                        ButtonProtocolloStandard_Click(sender, e)
                    End If
                End If
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try


    End Sub

    ''' <summary>
    ''' Empties all twelve slots and their codes, then fills them in order from the protocol that
    ''' systemDB derives from the current risk list.
    ''' </summary>
    Private Sub ButtonProtocolloStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProtocolloStandard.Click
        Dim conta As Integer = 0
        Dim i As Integer
        Dim elencoProtocollo As New List(Of Record_Protocollo)
        Dim protocollo As Record_Protocollo

        Try
            ' svuoto controparti della riga protocollo
            TextBoxEsame1.Text = ""
            ' All texts are cleared first, so slots beyond the number of protocol entries end up
            ' empty rather than keeping old exams.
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

            ' inizializzo variabile caratteristica del form
            For i = 0 To 11
                _codiceEsame(i) = ""
            Next

            ' trova protocollo standard corrispondente all'elenco dei rischi associati 
            elencoProtocollo = systemDB.getProtocolloRischi(_elencoRischi)

            ' ripopolo controparti della riga protocollo
            For Each protocollo In elencoProtocollo
                ' conta is one-based and slot conta - 1 gets the entry; with 14 protocol entries
                ' slots 0 to 11 are filled and the last two are dropped without notice.
                conta = conta + 1
                If conta <= 12 Then
                    'Almeno uno dei rischi presenti nella mansione 
                    ' contribuisce alla definizione delle controparti della riga protocollo
                    _codiceEsame(conta - 1) = protocollo.codice.ToString
                    Select Case conta - 1
                        Case 0
                            TextBoxEsame1.Text = protocollo.descrizione
                            ' The protocol's period fills the month box of the same slot,
                            ' replacing any value typed before.
                            MaskedTextBoxMesi1.Text = protocollo.periodo.ToString
                        Case 1
                            TextBoxEsame2.Text = protocollo.descrizione
                            MaskedTextBoxMesi2.Text = protocollo.periodo.ToString
                        Case 2
                            TextBoxEsame3.Text = protocollo.descrizione
                            MaskedTextBoxMesi3.Text = protocollo.periodo.ToString
                        Case 3
                            TextBoxEsame4.Text = protocollo.descrizione
                            MaskedTextBoxMesi4.Text = protocollo.periodo.ToString
                        Case 4
                            TextBoxEsame5.Text = protocollo.descrizione
                            MaskedTextBoxMesi5.Text = protocollo.periodo.ToString
                        Case 5
                            TextBoxEsame6.Text = protocollo.descrizione
                            MaskedTextBoxMesi6.Text = protocollo.periodo.ToString
                        Case 6
                            TextBoxEsame7.Text = protocollo.descrizione
                            MaskedTextBoxMesi7.Text = protocollo.periodo.ToString
                        Case 7
                            TextBoxEsame8.Text = protocollo.descrizione
                            MaskedTextBoxMesi8.Text = protocollo.periodo.ToString
                        Case 8
                            TextBoxEsame9.Text = protocollo.descrizione
                            MaskedTextBoxMesi9.Text = protocollo.periodo.ToString
                        Case 9
                            TextBoxEsame10.Text = protocollo.descrizione
                            MaskedTextBoxMesi10.Text = protocollo.periodo.ToString
                        Case 10
                            TextBoxEsame11.Text = protocollo.descrizione
                            MaskedTextBoxMesi11.Text = protocollo.periodo.ToString
                        Case 11
                            TextBoxEsame12.Text = protocollo.descrizione
                            MaskedTextBoxMesi12.Text = protocollo.periodo.ToString
                    End Select
                End If
            Next

        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the twelve buttons passes its zero-based slot, so button N edits slot N - 1.
    ''' </summary>
    Private Sub ButtonLookupEsame1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame1.Click
        LookUpEsameGenerico(0)
    End Sub

    Private Sub ButtonLookupEsame2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame2.Click
        LookUpEsameGenerico(1)
    End Sub
    Private Sub ButtonLookupEsame3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame3.Click
        LookUpEsameGenerico(2)
    End Sub
    Private Sub ButtonLookupEsame4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame4.Click
        LookUpEsameGenerico(3)
    End Sub
    Private Sub ButtonLookupEsame5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame5.Click
        LookUpEsameGenerico(4)
    End Sub
    Private Sub ButtonLookupEsame6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame6.Click
        LookUpEsameGenerico(5)
    End Sub
    Private Sub ButtonLookupEsame7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame7.Click
        LookUpEsameGenerico(6)
    End Sub
    Private Sub ButtonLookupEsame8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame8.Click
        LookUpEsameGenerico(7)
    End Sub
    Private Sub ButtonLookupEsame9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame9.Click
        LookUpEsameGenerico(8)
    End Sub
    Private Sub ButtonLookupEsame10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame10.Click
        LookUpEsameGenerico(9)
    End Sub
    Private Sub ButtonLookupEsame11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame11.Click
        LookUpEsameGenerico(10)
    End Sub
    Private Sub ButtonLookupEsame12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupEsame12.Click
        LookUpEsameGenerico(11)
    End Sub
    ''' <summary>
    ''' Lets the user pick one exam for slot indice; on esito 0 the slot's code and description are
    ''' replaced, and on any other result the slot stays as it was.
    ''' </summary>
    Private Sub LookUpEsameGenerico(ByVal indice As Integer)
        Dim res As resCascata

        Try
            'Applico Lookup e valorizzo campo
            res = goCascata(TipoCascata.L, "", "4700", False)
            If res.esito = 0 Then
                ' The code is kept as text in the slot, in the same form the standard protocol
                ' stores it.
                _codiceEsame(indice) = res.codice1
                ' Only the description box changes; the slot's month box keeps its current value.
                Select Case indice
                    Case 0
                        TextBoxEsame1.Text = res.testo
                    Case 1
                        TextBoxEsame2.Text = res.testo
                    Case 2
                        TextBoxEsame3.Text = res.testo
                    Case 3
                        TextBoxEsame4.Text = res.testo
                    Case 4
                        TextBoxEsame5.Text = res.testo
                    Case 5
                        TextBoxEsame6.Text = res.testo
                    Case 6
                        TextBoxEsame7.Text = res.testo
                    Case 7
                        TextBoxEsame8.Text = res.testo
                    Case 8
                        TextBoxEsame9.Text = res.testo
                    Case 9
                        TextBoxEsame10.Text = res.testo
                    Case 10
                        TextBoxEsame11.Text = res.testo
                    Case 11
                        TextBoxEsame12.Text = res.testo
                End Select
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the risk dialog on a blank "L" record and adds the result to the list only when the
    ''' user has entered risk text.
    ''' </summary>
    Private Sub ButtonAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAdd.Click
        Dim dlg As DL_Rischio
        Dim rec As New Record_Rischi

        Try
            ' The record is reset before its type, key and progressivo are set, so no field from
            ' an earlier risk carries over.
            rec.Reset(True)
            rec.tipo = "L"
            rec.codice = codice
            rec.progressivo = 0
            'gestione dialog
            dlg = New DL_Rischio
            ' The dialog is editable only when the form is in edit state.
            dlg.editabile = _stato = "edit"
            dlg.etichetta = Me.Text
            dlg.actRischio = rec
            dlg.ShowDialog(Me)
            'se confermato aggiorno datagrid
            rec = dlg.actRischio
            ' A risk is kept only when its text is neither empty nor the "@@@@@" sentinel;
            ' otherwise nothing is added and the dialog is simply disposed.
            If rec.rischio <> "" And rec.rischio <> "@@@@@" Then
                ' A risk added here gets progressivo 998 instead of the 0 it had while being
                ' edited.
                rec.progressivo = 998
                _elencoRischi.Add(rec)
                CaricaGriglia()
                ' Re-entering the handler opens the next dialog before this one is disposed; each
                ' nested call disposes its own dialog as it unwinds.
                If dlg.inserisciAncora Then ButtonAdd_Click(sender, e)
            End If
            dlg.Dispose()
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected risk in the dialog and writes the dialog's record back to the same list
    ''' position.
    ''' </summary>
    Private Sub ButtonApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApri.Click
        Dim indice As Integer = -1
        Dim dlg As DL_Rischio

        Try
            ' The hidden Codice cell gives the list index; with no row selected indice stays -1
            ' and nothing happens.
            If DataGridViewRischi.SelectedRows.Count > 0 Then indice = CInt(DataGridViewRischi.SelectedRows(0).Cells("Codice").Value)
            If indice >= 0 Then
                dlg = New DL_Rischio
                dlg.editabile = _stato = "edit"
                dlg.etichetta = Me.Text
                dlg.actRischio = _elencoRischi.Item(indice)

                dlg.ShowDialog(Me)
                ' The dialog's record is written back whatever way the dialog was closed.
                _elencoRischi.Item(indice) = dlg.actRischio

                CaricaGriglia()
                ' Asking to insert another after viewing goes straight into the add flow.
                If dlg.inserisciAncora Then ButtonAdd_Click(sender, e)
                dlg.Dispose()
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try

    End Sub
    ''' <summary>
    ''' After a Yes answer, removes the list item behind the selected row and rebuilds the grid so
    ''' later rows are renumbered.
    ''' </summary>
    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        Dim indice As Integer = -1

        Try
            If DataGridViewRischi.SelectedRows.Count > 0 Then indice = CInt(DataGridViewRischi.SelectedRows(0).Cells("Codice").Value)
            If indice >= 0 Then
                If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(9999, "Eliminare il rischio selezionato?")) = MsgBoxResult.Yes Then
                    _elencoRischi.Remove(_elencoRischi.Item(indice))
                    CaricaGriglia()
                End If
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking the grid does the same as the open button.
    ''' </summary>
    Private Sub DataGridViewRischi_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridViewRischi.DoubleClick
        ButtonApri_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows a legend of the month values, including the special meaning of 0, with every text
    ''' translated through VociLingua.
    ''' </summary>
    Private Sub LabelMesi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelMesi.Click
        Dim stringa As String = ""

        Try
            ' Periodicità  possibili
            stringa = systemDB.VociLingua(9999, "Periodicità") + ":"
            stringa = stringa & vbCrLf & "[" + systemDB.VociLingua(9999, "mesi") + "]"
            stringa = stringa & vbCrLf & "[0] = " + systemDB.VociLingua(9999, "accertamento effettuato a discrezione del Medico Competente")
            Legenda(stringa, "")
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the card of the loaded record's company, only when its code is positive.
    ''' </summary>
    Private Sub ButtonApriDitta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApriDitta.Click
        Try
            If _codiceDitta > 0 Then ApriScheda("Ditta", _codiceDitta, 0, 0, "")
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try

    End Sub

    Private Sub mnuDocumento_ApriLavoratore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumento_ApriLavoratore.Click
        Try
            If codiceLavoratore > 0 Then ApriScheda("Lavoratore", codiceLavoratore, 0, 0, "")
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the previous record in a new window, then runs the exit handler for this one; with no
    ''' previous record it only beeps.
    ''' </summary>
    Private Sub PrecedenteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecedenteToolStripButton.Click
        Try
            If _codPrev > 0 Then
                ApriScheda("L_AnamLav", _codPrev, 0, 0, "")
                mnuDocumento_Esci_Click(sender, e)
            Else
                Beep()
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the previous-record button, but moves to the next record.
    ''' </summary>
    Private Sub SuccessivoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuccessivoToolStripButton.Click
        Try
            If _codNext > 0 Then
                ApriScheda("L_AnamLav", _codNext, 0, 0, "")
                mnuDocumento_Esci_Click(sender, e)
            Else
                Beep()
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

    ''' <summary>
    ''' Saves first; if the record is still flagged as modified after the save handler runs, the
    ''' form stays open.
    ''' </summary>
    Private Sub SalvaEsciToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaEsciToolStripButton.Click
        Try
            Call SalvaToolStripButton_Click(sender, e)
            If _modificato = False Then
                mnuDocumento_Esci_Click(sender, e)
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

    ''' <summary>
    ''' Hands the trimmed address to the system's mailto handler; a blank address does nothing.
    ''' </summary>
    Private Sub ButtonSendMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSendMail.Click
        Dim indirizzoMail As String = ""

        Try
            indirizzoMail = TextBoxEmail.Text.Trim
            If indirizzoMail <> "" Then
                Process.Start("mailto:" + indirizzoMail)
            End If
        Catch EX As Exception
            ExceptionMessage(EX)
        End Try
    End Sub

End Class
