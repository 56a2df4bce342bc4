' Loads the risk record held in actRischio into the form and keeps the dependent parts of the form
' in step as the user edits. Carica copies the shared fields, then twelve parallel row arrays,
' into numbered controls, treating "@@@@@", -99.99 and 1/1/1900 as no value. Checkbox and radio
' events go to CambiaClassificazioneRischio and CambiaTipoAgente. These show or hide
' GroupBoxExtra, relabel the first column and call ResetCampiGroupBox when the agent mode flips,
' and _isAllegatoXLII stores the mode that the N.CAS lookups then use. Lookup buttons call
' goCascata and write back only on esito 0, and row-numbered handlers find their partner controls
' by name through ControlloRiga.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading.Thread

Partial Public Class DL_Rischio
    Inherits System.Windows.Forms.Form

#Region "Gestione Form"

    ''' <summary>
    ''' Copies actRischio into the controls. Plain TextBoxes are assigned only when the value
    ''' differs from "@@@@@", so with that value they keep whatever text they already had, while
    ''' masked numeric and date fields are set to "" in their Else branch. An exception stops the
    ''' copy where it occurs and is shown through ExceptionMessage, so every later field is left as
    ''' it was.
    ''' </summary>
    Private Sub Carica()
        Try
            'comuni
            If actRischio.rischio <> "@@@@@" Then TextBoxRischio.Text = actRischio.rischio
            ' The -99.99 check is numeric, and ToString uses the current culture, so under a
            ' comma-decimal culture 2.5 shows as "2,5", the same form the numeric KeyPress and
            ' Validating handlers below accept.
            If actRischio.misura <> -99.99 Then MaskedTextBoxMisura.Text = actRischio.misura.ToString Else MaskedTextBoxMisura.Text = ""
            If actRischio.um <> "@@@@@" Then TextBoxUM.Text = actRischio.um
            If actRischio.stima <> "@@@@@" Then TextBoxStima.Text = actRischio.stima
            ' Writes the bare date as day/month/year with leading zeros, so 5 March 2021 becomes
            ' "05/03/2021" under a culture whose date separator is "/".
            If actRischio.data <> #1/1/1900# Then MaskedTextBoxData.Text = actRischio.data.ToString("dd/MM/yyyy") Else MaskedTextBoxData.Text = ""
            If actRischio.commenti <> "@@@@@" Then TextBoxCommenti.Text = actRischio.commenti
            ' Only the exact value "S" checks a box, and any other value, empty included, unchecks
            ' it. Setting Checked on Cancerogeno or Chimico raises CheckedChanged when the state
            ' changes, so CambiaClassificazioneRischio can run here, and any ResetCampiGroupBox it
            ' calls happens before the row fields below are filled.
            CheckBoxCancerogeno.Checked = (actRischio.isCancerogeno = "S")
            CheckBoxChimico.Checked = (actRischio.isChimico = "S")
            CheckBoxPosturale.Checked = (actRischio.isPosturale = "S")
            CheckBoxMutageno.Checked = (actRischio.isMutageno = "S")
            CheckBoxBiologico.Checked = (actRischio.isBiologico = "S")
            ' "S" selects option 0, "P" selects option 1, and any other code, empty included,
            ' falls to option 2, which CambiaTipoAgente pairs with the XLII label. Checking a
            ' radio raises its CheckedChanged, but CambiaTipoAgente does nothing while _formAttivo
            ' is False, so in that case loading neither relabels the column nor resets the rows.
            Select Case actRischio.tipoAgente
                Case "S"
                    RadioButtonTipoAgente_0.Checked = True
                Case "P"
                    RadioButtonTipoAgente_1.Checked = True
                Case Else
                    RadioButtonTipoAgente_2.Checked = True
            End Select
            'caratteristici
            If actRischio.nCas(0) <> "@@@@@" Then TextBoxNCas_1.Text = actRischio.nCas(0)
            ' Arrays are indexed 0 to 11 and controls numbered 1 to 12, so nCas(0) feeds
            ' TextBoxNCas_1 and nCas(11) feeds TextBoxNCas_12, and the same offset holds for every
            ' row family below. Each array needs at least twelve elements, or the indexing throws
            ' into the Catch and the remaining fields stay unfilled.
            If actRischio.nCas(1) <> "@@@@@" Then TextBoxNCas_2.Text = actRischio.nCas(1)
            If actRischio.nCas(2) <> "@@@@@" Then TextBoxNCas_3.Text = actRischio.nCas(2)
            If actRischio.nCas(3) <> "@@@@@" Then TextBoxNCas_4.Text = actRischio.nCas(3)
            If actRischio.nCas(4) <> "@@@@@" Then TextBoxNCas_5.Text = actRischio.nCas(4)
            If actRischio.nCas(5) <> "@@@@@" Then TextBoxNCas_6.Text = actRischio.nCas(5)
            If actRischio.nCas(6) <> "@@@@@" Then TextBoxNCas_7.Text = actRischio.nCas(6)
            If actRischio.nCas(7) <> "@@@@@" Then TextBoxNCas_8.Text = actRischio.nCas(7)
            If actRischio.nCas(8) <> "@@@@@" Then TextBoxNCas_9.Text = actRischio.nCas(8)
            If actRischio.nCas(9) <> "@@@@@" Then TextBoxNCas_10.Text = actRischio.nCas(9)
            If actRischio.nCas(10) <> "@@@@@" Then TextBoxNCas_11.Text = actRischio.nCas(10)
            If actRischio.nCas(11) <> "@@@@@" Then TextBoxNCas_12.Text = actRischio.nCas(11)
            ' Yearly quantities follow the Misura rule: -99.99 clears the field, and any other
            ' value is shown through the current culture's ToString.
            If actRischio.qtaAnno(0) <> -99.99 Then MaskedTextBoxQtaAnno_1.Text = actRischio.qtaAnno(0).ToString Else MaskedTextBoxQtaAnno_1.Text = ""
            If actRischio.qtaAnno(1) <> -99.99 Then MaskedTextBoxQtaAnno_2.Text = actRischio.qtaAnno(1).ToString Else MaskedTextBoxQtaAnno_2.Text = ""
            If actRischio.qtaAnno(2) <> -99.99 Then MaskedTextBoxQtaAnno_3.Text = actRischio.qtaAnno(2).ToString Else MaskedTextBoxQtaAnno_3.Text = ""
            If actRischio.qtaAnno(3) <> -99.99 Then MaskedTextBoxQtaAnno_4.Text = actRischio.qtaAnno(3).ToString Else MaskedTextBoxQtaAnno_4.Text = ""
            If actRischio.qtaAnno(4) <> -99.99 Then MaskedTextBoxQtaAnno_5.Text = actRischio.qtaAnno(4).ToString Else MaskedTextBoxQtaAnno_5.Text = ""
            If actRischio.qtaAnno(5) <> -99.99 Then MaskedTextBoxQtaAnno_6.Text = actRischio.qtaAnno(5).ToString Else MaskedTextBoxQtaAnno_6.Text = ""
            If actRischio.qtaAnno(6) <> -99.99 Then MaskedTextBoxQtaAnno_7.Text = actRischio.qtaAnno(6).ToString Else MaskedTextBoxQtaAnno_7.Text = ""
            If actRischio.qtaAnno(7) <> -99.99 Then MaskedTextBoxQtaAnno_8.Text = actRischio.qtaAnno(7).ToString Else MaskedTextBoxQtaAnno_8.Text = ""
            If actRischio.qtaAnno(8) <> -99.99 Then MaskedTextBoxQtaAnno_9.Text = actRischio.qtaAnno(8).ToString Else MaskedTextBoxQtaAnno_9.Text = ""
            If actRischio.qtaAnno(9) <> -99.99 Then MaskedTextBoxQtaAnno_10.Text = actRischio.qtaAnno(9).ToString Else MaskedTextBoxQtaAnno_10.Text = ""
            If actRischio.qtaAnno(10) <> -99.99 Then MaskedTextBoxQtaAnno_11.Text = actRischio.qtaAnno(10).ToString Else MaskedTextBoxQtaAnno_11.Text = ""
            If actRischio.qtaAnno(11) <> -99.99 Then MaskedTextBoxQtaAnno_12.Text = actRischio.qtaAnno(11).ToString Else MaskedTextBoxQtaAnno_12.Text = ""
            ' Unit, method and time rows follow the plain text-box rule, so "@@@@@" leaves
            ' whatever text the field already held rather than clearing it.
            If actRischio.umN(0) <> "@@@@@" Then TextBoxUM_1.Text = actRischio.umN(0)
            If actRischio.umN(1) <> "@@@@@" Then TextBoxUM_2.Text = actRischio.umN(1)
            If actRischio.umN(2) <> "@@@@@" Then TextBoxUM_3.Text = actRischio.umN(2)
            If actRischio.umN(3) <> "@@@@@" Then TextBoxUM_4.Text = actRischio.umN(3)
            If actRischio.umN(4) <> "@@@@@" Then TextBoxUM_5.Text = actRischio.umN(4)
            If actRischio.umN(5) <> "@@@@@" Then TextBoxUM_6.Text = actRischio.umN(5)
            If actRischio.umN(6) <> "@@@@@" Then TextBoxUM_7.Text = actRischio.umN(6)
            If actRischio.umN(7) <> "@@@@@" Then TextBoxUM_8.Text = actRischio.umN(7)
            If actRischio.umN(8) <> "@@@@@" Then TextBoxUM_9.Text = actRischio.umN(8)
            If actRischio.umN(9) <> "@@@@@" Then TextBoxUM_10.Text = actRischio.umN(9)
            If actRischio.umN(10) <> "@@@@@" Then TextBoxUM_11.Text = actRischio.umN(10)
            If actRischio.umN(11) <> "@@@@@" Then TextBoxUM_12.Text = actRischio.umN(11)
            If actRischio.metodo(0) <> "@@@@@" Then TextBoxMetodo_1.Text = actRischio.metodo(0)
            If actRischio.metodo(1) <> "@@@@@" Then TextBoxMetodo_2.Text = actRischio.metodo(1)
            If actRischio.metodo(2) <> "@@@@@" Then TextBoxMetodo_3.Text = actRischio.metodo(2)
            If actRischio.metodo(3) <> "@@@@@" Then TextBoxMetodo_4.Text = actRischio.metodo(3)
            If actRischio.metodo(4) <> "@@@@@" Then TextBoxMetodo_5.Text = actRischio.metodo(4)
            If actRischio.metodo(5) <> "@@@@@" Then TextBoxMetodo_6.Text = actRischio.metodo(5)
            If actRischio.metodo(6) <> "@@@@@" Then TextBoxMetodo_7.Text = actRischio.metodo(6)
            If actRischio.metodo(7) <> "@@@@@" Then TextBoxMetodo_8.Text = actRischio.metodo(7)
            If actRischio.metodo(8) <> "@@@@@" Then TextBoxMetodo_9.Text = actRischio.metodo(8)
            If actRischio.metodo(9) <> "@@@@@" Then TextBoxMetodo_10.Text = actRischio.metodo(9)
            If actRischio.metodo(10) <> "@@@@@" Then TextBoxMetodo_11.Text = actRischio.metodo(10)
            If actRischio.metodo(11) <> "@@@@@" Then TextBoxMetodo_12.Text = actRischio.metodo(11)
            If actRischio.tempo(0) <> "@@@@@" Then TextBoxTempo_1.Text = actRischio.tempo(0)
            If actRischio.tempo(1) <> "@@@@@" Then TextBoxTempo_2.Text = actRischio.tempo(1)
            If actRischio.tempo(2) <> "@@@@@" Then TextBoxTempo_3.Text = actRischio.tempo(2)
            If actRischio.tempo(3) <> "@@@@@" Then TextBoxTempo_4.Text = actRischio.tempo(3)
            If actRischio.tempo(4) <> "@@@@@" Then TextBoxTempo_5.Text = actRischio.tempo(4)
            If actRischio.tempo(5) <> "@@@@@" Then TextBoxTempo_6.Text = actRischio.tempo(5)
            If actRischio.tempo(6) <> "@@@@@" Then TextBoxTempo_7.Text = actRischio.tempo(6)
            If actRischio.tempo(7) <> "@@@@@" Then TextBoxTempo_8.Text = actRischio.tempo(7)
            If actRischio.tempo(8) <> "@@@@@" Then TextBoxTempo_9.Text = actRischio.tempo(8)
            If actRischio.tempo(9) <> "@@@@@" Then TextBoxTempo_10.Text = actRischio.tempo(9)
            If actRischio.tempo(10) <> "@@@@@" Then TextBoxTempo_11.Text = actRischio.tempo(10)
            If actRischio.tempo(11) <> "@@@@@" Then TextBoxTempo_12.Text = actRischio.tempo(11)
            ' Start and end dates use the same sentinel and the same format as the main date.
            If actRischio.inizio(0) <> #1/1/1900# Then MaskedTextBoxInizio_1.Text = actRischio.inizio(0).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_1.Text = ""
            If actRischio.inizio(1) <> #1/1/1900# Then MaskedTextBoxInizio_2.Text = actRischio.inizio(1).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_2.Text = ""
            If actRischio.inizio(2) <> #1/1/1900# Then MaskedTextBoxInizio_3.Text = actRischio.inizio(2).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_3.Text = ""
            If actRischio.inizio(3) <> #1/1/1900# Then MaskedTextBoxInizio_4.Text = actRischio.inizio(3).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_4.Text = ""
            If actRischio.inizio(4) <> #1/1/1900# Then MaskedTextBoxInizio_5.Text = actRischio.inizio(4).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_5.Text = ""
            If actRischio.inizio(5) <> #1/1/1900# Then MaskedTextBoxInizio_6.Text = actRischio.inizio(5).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_6.Text = ""
            If actRischio.inizio(6) <> #1/1/1900# Then MaskedTextBoxInizio_7.Text = actRischio.inizio(6).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_7.Text = ""
            If actRischio.inizio(7) <> #1/1/1900# Then MaskedTextBoxInizio_8.Text = actRischio.inizio(7).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_8.Text = ""
            If actRischio.inizio(8) <> #1/1/1900# Then MaskedTextBoxInizio_9.Text = actRischio.inizio(8).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_9.Text = ""
            If actRischio.inizio(9) <> #1/1/1900# Then MaskedTextBoxInizio_10.Text = actRischio.inizio(9).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_10.Text = ""
            If actRischio.inizio(10) <> #1/1/1900# Then MaskedTextBoxInizio_11.Text = actRischio.inizio(10).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_11.Text = ""
            If actRischio.inizio(11) <> #1/1/1900# Then MaskedTextBoxInizio_12.Text = actRischio.inizio(11).ToString("dd/MM/yyyy") Else MaskedTextBoxInizio_12.Text = ""
            ' End dates are independent of start dates, so a row can show one without the other
            ' when only one of them is 1/1/1900.
            If actRischio.fine(0) <> #1/1/1900# Then MaskedTextBoxFine_1.Text = actRischio.fine(0).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_1.Text = ""
            If actRischio.fine(1) <> #1/1/1900# Then MaskedTextBoxFine_2.Text = actRischio.fine(1).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_2.Text = ""
            If actRischio.fine(2) <> #1/1/1900# Then MaskedTextBoxFine_3.Text = actRischio.fine(2).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_3.Text = ""
            If actRischio.fine(3) <> #1/1/1900# Then MaskedTextBoxFine_4.Text = actRischio.fine(3).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_4.Text = ""
            If actRischio.fine(4) <> #1/1/1900# Then MaskedTextBoxFine_5.Text = actRischio.fine(4).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_5.Text = ""
            If actRischio.fine(5) <> #1/1/1900# Then MaskedTextBoxFine_6.Text = actRischio.fine(5).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_6.Text = ""
            If actRischio.fine(6) <> #1/1/1900# Then MaskedTextBoxFine_7.Text = actRischio.fine(6).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_7.Text = ""
            If actRischio.fine(7) <> #1/1/1900# Then MaskedTextBoxFine_8.Text = actRischio.fine(7).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_8.Text = ""
            If actRischio.fine(8) <> #1/1/1900# Then MaskedTextBoxFine_9.Text = actRischio.fine(8).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_9.Text = ""
            If actRischio.fine(9) <> #1/1/1900# Then MaskedTextBoxFine_10.Text = actRischio.fine(9).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_10.Text = ""
            If actRischio.fine(10) <> #1/1/1900# Then MaskedTextBoxFine_11.Text = actRischio.fine(10).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_11.Text = ""
            If actRischio.fine(11) <> #1/1/1900# Then MaskedTextBoxFine_12.Text = actRischio.fine(11).ToString("dd/MM/yyyy") Else MaskedTextBoxFine_12.Text = ""
        Catch ex As Exception
            ' ExceptionMessage reports the error and the method returns normally, so callers
            ' cannot tell a partial load from a full one.
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub CambiaClassificazioneRischio()
        ' The carcinogenic and chemical boxes both route here, so visibility is recomputed from
        ' the two states together: checking either one shows the group, and only both unchecked
        ' hides it.
        GroupBoxExtra.Visible = CheckBoxCancerogeno.Checked Or CheckBoxChimico.Checked
        ' ResetCampiGroupBox runs on every call that leaves the group hidden, including repeated
        ' calls while it is already hidden.
        If GroupBoxExtra.Visible = False Then ResetCampiGroupBox()
    End Sub


    ''' <summary>
    ''' Imposta il titolo della colonna 1 in funzione dell'allegato associato al tipo di agente.
    ''' </summary>
    ''' <remarks>
    ''' NB: L'imposta del titolo della colonna 1 è soggetto al controllo '_formAttivo' poichè,
    ''' in fase di load, solo quando viene selezionato il controllo 'RadioButtonTipoAgente',
    ''' si innsaca l'evento che fa partire il codice.
    ''' </remarks>
    Private Sub CambiaTipoAgente()
        Try
            ' While _formAttivo is False the whole body is skipped, so the label and
            ' _isAllegatoXLII keep their previous values until a radio change arrives with the
            ' form active.
            If _formAttivo Then
                ' _isAllegatoXLII stores the mode last applied, so ResetCampiGroupBox runs only
                ' when the mode actually flips. For example, option 0 to option 1 keeps the flag
                ' False and leaves the rows alone, option 1 to option 2 sets it True and resets
                ' once, and option 2 back to option 0 sets it False and resets again.
                If RadioButtonTipoAgente_2.Checked Then
                    ' The label text is rewritten on every call, even when the mode has not
                    ' changed.
                    LabelColonna1.Text = systemDB.VociLingua(5421, "Num.el.all. XLII")
                    If _isAllegatoXLII = False Then
                        _isAllegatoXLII = True
                        ResetCampiGroupBox()
                    End If
                Else
                    LabelColonna1.Text = systemDB.VociLingua(5402, "N. CAS")
                    If _isAllegatoXLII = True Then
                        _isAllegatoXLII = False
                        ResetCampiGroupBox()
                    End If
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

#End Region

#Region " Finestra Impostazioni "


    ''' <summary>
    ''' Either checkbox triggers the same recomputation, so their handlers cannot diverge.
    ''' </summary>
    Private Sub CheckBoxCancerogeno_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCancerogeno.CheckedChanged
        CambiaClassificazioneRischio()
    End Sub


    Private Sub CheckBoxChimico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxChimico.CheckedChanged
        CambiaClassificazioneRischio()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the radio losing the check as well as for the one gaining it.
    ''' Testing Checked makes each switch call CambiaTipoAgente once, from the newly selected
    ''' button.
    ''' </summary>
    Private Sub RadioButtonTipoAgente_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTipoAgente_0.CheckedChanged
        If RadioButtonTipoAgente_0.Checked Then
            CambiaTipoAgente()
        End If
    End Sub

    Private Sub RadioButtonTipoAgente_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTipoAgente_1.CheckedChanged
        If RadioButtonTipoAgente_1.Checked Then
            CambiaTipoAgente()
        End If
    End Sub

    ''' <summary>
    ''' Option 2 is the one CambiaTipoAgente treats as the XLII mode, and this same guard keeps that
    ''' call to once per switch.
    ''' </summary>
    Private Sub RadioButtonTipoAgente_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonTipoAgente_2.CheckedChanged
        If RadioButtonTipoAgente_2.Checked Then
            CambiaTipoAgente()
        End If
    End Sub

#End Region

#Region "Cascate"

    Private Sub ButtonLookupRischio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupRischio.Click
        Try
            ' The current TextBoxRischio text is not passed to goCascata. Only esito 0 writes
            ' res.testo back, so any other outcome leaves the field as typed.
            Dim res As resCascata = goCascata(TipoCascata.R, "", "5", False)
            If res.esito = 0 Then TextBoxRischio.Text = res.testo
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    Private Sub ButtonLookupUM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupUM.Click
        Try
            ' These arguments are the same ones ButtonLookUpUM_n_Click uses for the per-row units,
            ' so the header unit and the row units come from one lookup.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "2373", False)
            If res.esito = 0 Then TextBoxUM.Text = res.testo
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    Private Sub ButtonLookUpStima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookUpStima.Click
        Try
            ' This call differs from the UM lookup only in its third argument, and it writes to
            ' TextBoxStima under the same esito rule.
            Dim res As resCascata = goCascata(TipoCascata.L, "", "2374", False)
            If res.esito = 0 Then TextBoxStima.Text = res.testo
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    Private Sub ButtonLookupNCas_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupNCas_1.Click
        Dim testo As String = ""
        Try
            ' The trimmed current text becomes the search text, and _isAllegatoXLII picks the XLII
            ' or the NC lookup, so the search follows the mode that CambiaTipoAgente last applied.
            testo = TextBoxNCas_1.Text.Trim
            Dim res As resCascata
            If _isAllegatoXLII Then
                res = goCascata(TipoCascata.XLII, testo, "", False)
            Else
                res = goCascata(TipoCascata.NC, testo, "", False)
            End If
            ' The field receives res.codice1, not res.testo as in the single-field lookups above.
            ' Rows 1 to 5 each have their own handler, and rows 6 to 12 share
            ' ButtonLookupNCas_n_Click.
            If res.esito = 0 Then TextBoxNCas_1.Text = res.codice1
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    Private Sub ButtonLookupNCas_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupNCas_2.Click
        Dim testo As String = ""
        Try
            testo = TextBoxNCas_2.Text.Trim
            Dim res As resCascata
            If _isAllegatoXLII Then
                res = goCascata(TipoCascata.XLII, testo, "", False)
            Else
                res = goCascata(TipoCascata.NC, testo, "", False)
            End If
            If res.esito = 0 Then TextBoxNCas_2.Text = res.codice1
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    Private Sub ButtonLookupNCas_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupNCas_3.Click
        Dim testo As String = ""
        Try
            testo = TextBoxNCas_3.Text.Trim
            Dim res As resCascata
            If _isAllegatoXLII Then
                res = goCascata(TipoCascata.XLII, testo, "", False)
            Else
                res = goCascata(TipoCascata.NC, testo, "", False)
            End If
            If res.esito = 0 Then TextBoxNCas_3.Text = res.codice1
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    Private Sub ButtonLookupNCas_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupNCas_4.Click
        Dim testo As String = ""
        Try
            testo = TextBoxNCas_4.Text.Trim
            Dim res As resCascata
            If _isAllegatoXLII Then
                res = goCascata(TipoCascata.XLII, testo, "", False)
            Else
                res = goCascata(TipoCascata.NC, testo, "", False)
            End If
            If res.esito = 0 Then TextBoxNCas_4.Text = res.codice1
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    ''' <summary>
    ''' Row 5 is the last row with its own handler; the next row is served through ControlloRiga.
    ''' </summary>
    Private Sub ButtonLookupNCas_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupNCas_5.Click
        Dim testo As String = ""
        Try
            testo = TextBoxNCas_5.Text.Trim
            Dim res As resCascata
            If _isAllegatoXLII Then
                res = goCascata(TipoCascata.XLII, testo, "", False)
            Else
                res = goCascata(TipoCascata.NC, testo, "", False)
            End If
            If res.esito = 0 Then TextBoxNCas_5.Text = res.codice1
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

#End Region

#Region "Cascate e campi numerici delle righe"

    ''' <summary>
    ''' The control of the given family on the same row (same number) as sender.
    ''' </summary>
    Private Function ControlloRiga(ByVal famiglia As String, ByVal sender As Object) As Control
        ' The suffix keeps the underscore because Substring starts at LastIndexOf. For example,
        ' sender ButtonLookupNCas_7 gives "_7", so famiglia "TextBoxNCas" resolves to
        ' TextBoxNCas_7.
        Dim nome As String = CType(sender, Control).Name
        ' Find with True also searches nested containers, and the first match is returned. If no
        ' control has the name, indexing the empty array throws; the click handlers catch that,
        ' but TextBoxNCas_n_KeyDown has no Try.
        Return Me.Controls.Find(famiglia & nome.Substring(nome.LastIndexOf("_")), True)(0)
    End Function

    ''' <summary>
    ''' Same lookup as ButtonLookupUM_Click, for the unit of each row.
    ''' </summary>
    Private Sub ButtonLookUpUM_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            ButtonLookUpUM_1.Click, ButtonLookUpUM_2.Click, ButtonLookUpUM_3.Click, ButtonLookUpUM_4.Click, _
            ButtonLookUpUM_5.Click, ButtonLookUpUM_6.Click, ButtonLookUpUM_7.Click, ButtonLookUpUM_8.Click, _
            ButtonLookUpUM_9.Click, ButtonLookUpUM_10.Click, ButtonLookUpUM_11.Click, ButtonLookUpUM_12.Click
        Try
            Dim res As resCascata = goCascata(TipoCascata.L, "", "2373", False)
            ' Only the text box on the clicked button's row changes, so ButtonLookUpUM_4 writes
            ' TextBoxUM_4 and leaves the other rows alone.
            If res.esito = 0 Then ControlloRiga("TextBoxUM", sender).Text = res.testo
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    ''' <summary>
    ''' Same lookup as ButtonLookupNCas_1_Click, for rows 6 to 12.
    ''' </summary>
    Private Sub ButtonLookupNCas_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            ButtonLookupNCas_6.Click, ButtonLookupNCas_7.Click, ButtonLookupNCas_8.Click, ButtonLookupNCas_9.Click, _
            ButtonLookupNCas_10.Click, ButtonLookupNCas_11.Click, ButtonLookupNCas_12.Click
        Try
            ' The row's text box is resolved before the lookup so that its trimmed text can be the
            ' search text and the same control can receive codice1.
            Dim textBoxNCas As Control = ControlloRiga("TextBoxNCas", sender)
            Dim res As resCascata
            If _isAllegatoXLII Then
                res = goCascata(TipoCascata.XLII, textBoxNCas.Text.Trim, "", False)
            Else
                res = goCascata(TipoCascata.NC, textBoxNCas.Text.Trim, "", False)
            End If
            If res.esito = 0 Then textBoxNCas.Text = res.codice1
        Catch ex As Exception : ExceptionMessage(ex) : End Try
    End Sub

    ''' <summary>
    ''' F9 on an N.CAS field opens its lookup (the [F9] label over the column).
    ''' </summary>
    Private Sub TextBoxNCas_n_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
            TextBoxNCas_1.KeyDown, TextBoxNCas_2.KeyDown, TextBoxNCas_3.KeyDown, TextBoxNCas_4.KeyDown, _
            TextBoxNCas_5.KeyDown, TextBoxNCas_6.KeyDown, TextBoxNCas_7.KeyDown, TextBoxNCas_8.KeyDown, _
            TextBoxNCas_9.KeyDown, TextBoxNCas_10.KeyDown, TextBoxNCas_11.KeyDown, TextBoxNCas_12.KeyDown
        ' PerformClick raises the row button's Click, so F9 on rows 1 to 5 runs their individual
        ' handlers and on rows 6 to 12 runs ButtonLookupNCas_n_Click. Every other key passes
        ' through untouched.
        If e.KeyCode = Keys.F9 Then CType(ControlloRiga("ButtonLookupNCas", sender), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Numeric fields: only digits and the decimal comma are typed, as in L_EsameZoom.
    ''' </summary>
    Private Sub MaskedTextBoxNumerico_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MaskedTextBoxMisura.KeyPress, _
            MaskedTextBoxQtaAnno_1.KeyPress, MaskedTextBoxQtaAnno_2.KeyPress, MaskedTextBoxQtaAnno_3.KeyPress, MaskedTextBoxQtaAnno_4.KeyPress, _
            MaskedTextBoxQtaAnno_5.KeyPress, MaskedTextBoxQtaAnno_6.KeyPress, MaskedTextBoxQtaAnno_7.KeyPress, MaskedTextBoxQtaAnno_8.KeyPress, _
            MaskedTextBoxQtaAnno_9.KeyPress, MaskedTextBoxQtaAnno_10.KeyPress, MaskedTextBoxQtaAnno_11.KeyPress, MaskedTextBoxQtaAnno_12.KeyPress
        Try
            ' The char returned by forzaInputNumerico replaces the one typed, so that function
            ' decides what reaches the field.
            e.KeyChar = FunzioniGen.forzaInputNumerico(e, True)
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Empty passes; non-numeric text is cleared with a beep and focus is held.
    ''' </summary>
    Private Sub MaskedTextBoxNumerico_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MaskedTextBoxMisura.Validating, _
            MaskedTextBoxQtaAnno_1.Validating, MaskedTextBoxQtaAnno_2.Validating, MaskedTextBoxQtaAnno_3.Validating, MaskedTextBoxQtaAnno_4.Validating, _
            MaskedTextBoxQtaAnno_5.Validating, MaskedTextBoxQtaAnno_6.Validating, MaskedTextBoxQtaAnno_7.Validating, MaskedTextBoxQtaAnno_8.Validating, _
            MaskedTextBoxQtaAnno_9.Validating, MaskedTextBoxQtaAnno_10.Validating, MaskedTextBoxQtaAnno_11.Validating, MaskedTextBoxQtaAnno_12.Validating
        Try
            ' The cast holds because every event listed in Handles comes from a MaskedTextBox.
            Dim campo As MaskedTextBox = CType(sender, MaskedTextBox)
            If campo.Text <> "" Then
                ' IsNumeric reads the text under the current culture, so "1,5" passes where the
                ' comma is the decimal separator, and "abc" fails. Failing text is cleared before
                ' Cancel holds the focus, so the next attempt to leave finds an empty field and
                ' passes.
                If Not IsNumeric(campo.Text) Then
                    campo.Text = ""
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#End Region

End Class
