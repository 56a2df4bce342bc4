' Sets the captions of a worker-selection form and returns its filter inputs to their starting
' state. LeggiLabel replaces each caption it touches with the string systemDB.VociLingua returns
' for a numeric identifier and that control's current text. Reset empties the criteria list
' _elencoSelezioneCriteri, clears, unchecks or re-selects the inputs tab by tab, and sets stato to
' -1 on the first 23 entries of _elencoExami. Each method runs all its steps inside one Try block,
' so a failing step skips the steps after it and sends the exception to ExceptionMessage instead
' of to the caller.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports GestioneDB
Imports System.Environment

Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Localizes the form's visible text. Each control gets a numeric identifier, and its own
    ''' current caption is passed as the second argument. Many controls share the identifier 9999,
    ''' so for those the result can differ only through the text passed with it. Running this twice
    ''' feeds the already-replaced captions back in as the second argument.
    ''' </summary>
    Private Sub LeggiLabel()
        ' All assignments share this one Try, so an exception stops at that control and leaves the
        ' captions after it as they were.
        Try
            ' The window title is handled first with the same call pattern as the controls.
            Me.Text = systemDB.VociLingua(9999, Me.Text)

            ' The three tool strip buttons each get a distinct identifier rather than 9999.
            SalvaEsciToolStripButton.Text = systemDB.VociLingua(3014, SalvaEsciToolStripButton.Text)
            AnnullaEsciToolStripButton.Text = systemDB.VociLingua(2031, AnnullaEsciToolStripButton.Text)
            ResetToolStripButton.Text = systemDB.VociLingua(3684, ResetToolStripButton.Text)

            ' TabPage9 has no assignment in this list, so its caption keeps its designer text.
            TabPage1.Text = systemDB.VociLingua(3135, TabPage1.Text)

            ' These five tab pages share identifier 9999 and differ only in the current text
            ' passed with it.
            TabPage2.Text = systemDB.VociLingua(9999, TabPage2.Text)
            TabPage3.Text = systemDB.VociLingua(9999, TabPage3.Text)
            TabPage4.Text = systemDB.VociLingua(9999, TabPage4.Text)
            TabPage5.Text = systemDB.VociLingua(9999, TabPage5.Text)
            TabPage6.Text = systemDB.VociLingua(9999, TabPage6.Text)
            TabPage7.Text = systemDB.VociLingua(3638, TabPage7.Text)
            TabPage8.Text = systemDB.VociLingua(1068, TabPage8.Text)
            TabPage10.Text = systemDB.VociLingua(9999, TabPage10.Text)

            ' Control names carry the number of the tab they belong to, so the label and option
            ' captions below are grouped the same way the pages are.
            Label_1_sesso.Text = systemDB.VociLingua(9999, Label_1_sesso.Text)
            Label_1_dataNasc.Text = systemDB.VociLingua(9999, Label_1_dataNasc.Text)
            RadioButton_1_entrambi.Text = systemDB.VociLingua(9999, RadioButton_1_entrambi.Text)
            RadioButton_1_maschio.Text = systemDB.VociLingua(9999, RadioButton_1_maschio.Text)
            RadioButton_1_femmina.Text = systemDB.VociLingua(9999, RadioButton_1_femmina.Text)

            Label_2_ditta.Text = systemDB.VociLingua(9999, Label_2_ditta.Text)
            Label_2_RapportoLav.Text = systemDB.VociLingua(9999, Label_2_RapportoLav.Text)
            Label_2_mansione.Text = systemDB.VociLingua(9999, Label_2_mansione.Text)
            Label_2_dataInizio.Text = systemDB.VociLingua(9999, Label_2_dataInizio.Text)
            Label_2_rischi.Text = systemDB.VociLingua(9999, Label_2_rischi.Text)
            CheckBox_2_soloLavAtt.Text = systemDB.VociLingua(9999, CheckBox_2_soloLavAtt.Text)
            CheckBox_2_espCancerogeni.Text = systemDB.VociLingua(9999, CheckBox_2_espCancerogeni.Text)
            CheckBox_2_espChimici.Text = systemDB.VociLingua(9999, CheckBox_2_espChimici.Text)

            Label_3_scolarita.Text = systemDB.VociLingua(9999, Label_3_scolarita.Text)
            Label_3_servMil.Text = systemDB.VociLingua(9999, Label_3_servMil.Text)
            Label_3_etaMenarca.Text = systemDB.VociLingua(9999, Label_3_etaMenarca.Text)
            Label_3_ciclo.Text = systemDB.VociLingua(9999, Label_3_ciclo.Text)
            Label_3_etaMenopausa.Text = systemDB.VociLingua(9999, Label_3_etaMenopausa.Text)
            CheckBox_3_dismenorrea.Text = systemDB.VociLingua(9999, CheckBox_3_dismenorrea.Text)

            Label_4_patologia_1.Text = systemDB.VociLingua(9999, Label_4_patologia_1.Text)
            Label_4_patologia_2.Text = systemDB.VociLingua(9999, Label_4_patologia_2.Text)
            Label_4_patologia_3.Text = systemDB.VociLingua(9999, Label_4_patologia_3.Text)
            Label_4_patologia_4.Text = systemDB.VociLingua(9999, Label_4_patologia_4.Text)
            Label_4_patologia_5.Text = systemDB.VociLingua(9999, Label_4_patologia_5.Text)
            Label_4_etaIns_1.Text = systemDB.VociLingua(9999, Label_4_etaIns_1.Text)
            Label_4_etaIns_2.Text = systemDB.VociLingua(9999, Label_4_etaIns_2.Text)
            Label_4_etaIns_3.Text = systemDB.VociLingua(9999, Label_4_etaIns_3.Text)
            Label_4_etaIns_4.Text = systemDB.VociLingua(9999, Label_4_etaIns_4.Text)
            Label_4_etaIns_5.Text = systemDB.VociLingua(9999, Label_4_etaIns_5.Text)
            CheckBox_4_inAtto_1.Text = systemDB.VociLingua(9999, CheckBox_4_inAtto_1.Text)
            CheckBox_4_inAtto_2.Text = systemDB.VociLingua(9999, CheckBox_4_inAtto_2.Text)
            CheckBox_4_inAtto_3.Text = systemDB.VociLingua(9999, CheckBox_4_inAtto_3.Text)
            CheckBox_4_inAtto_4.Text = systemDB.VociLingua(9999, CheckBox_4_inAtto_4.Text)
            CheckBox_4_inAtto_5.Text = systemDB.VociLingua(9999, CheckBox_4_inAtto_5.Text)

            CheckBox_5_patFam.Text = systemDB.VociLingua(9999, CheckBox_5_patFam.Text)
            Label_5_padreAffetto.Text = systemDB.VociLingua(9999, Label_5_padreAffetto.Text)
            Label_5_padreCausaDec.Text = systemDB.VociLingua(9999, Label_5_padreCausaDec.Text)
            Label_5_madreAffetta.Text = systemDB.VociLingua(9999, Label_5_madreAffetta.Text)
            Label_5_madreCausaDec.Text = systemDB.VociLingua(9999, Label_5_madreCausaDec.Text)

            Label_6_ambito.Text = systemDB.VociLingua(9999, Label_6_ambito.Text)
            Label_6_tipoDanno.Text = systemDB.VociLingua(9999, Label_6_tipoDanno.Text)
            Label_6_data.Text = systemDB.VociLingua(9999, Label_6_data.Text)
            ' This is the only caption in the tab 6 group with an identifier other than 9999.
            Label_6_domanda.Text = systemDB.VociLingua(3752, Label_6_domanda.Text)
            Label_6_gradoInv.Text = systemDB.VociLingua(9999, Label_6_gradoInv.Text)

            Label_7_tipo.Text = systemDB.VociLingua(9999, Label_7_tipo.Text)
            Label_7_data.Text = systemDB.VociLingua(9999, Label_7_data.Text)
            Label_7_risposta.Text = systemDB.VociLingua(9999, Label_7_risposta.Text)

            CheckBox_8_nellaNorma_1.Text = systemDB.VociLingua(9999, CheckBox_8_nellaNorma_1.Text)
            CheckBox_8_nellaNorma_2.Text = systemDB.VociLingua(9999, CheckBox_8_nellaNorma_2.Text)
            Label_8_tipo_1.Text = systemDB.VociLingua(9999, Label_8_tipo_1.Text)
            Label_8_data_1.Text = systemDB.VociLingua(9999, Label_8_data_1.Text)
            Label_8_tipo_2.Text = systemDB.VociLingua(9999, Label_8_tipo_2.Text)
            Label_8_data_2.Text = systemDB.VociLingua(9999, Label_8_data_2.Text)

            ' The tab 9 group is the longest and covers both its check boxes and the labels for
            ' its paired min and max fields.
            CheckBox_9_soloUltima.Text = systemDB.VociLingua(9999, CheckBox_9_soloUltima.Text)
            CheckBox_9_insonnia.Text = systemDB.VociLingua(9999, CheckBox_9_insonnia.Text)
            Label_9_tipo.Text = systemDB.VociLingua(9999, Label_9_tipo.Text)
            Label_9_rischi.Text = systemDB.VociLingua(9999, Label_9_rischi.Text)
            Label_9_data.Text = systemDB.VociLingua(9999, Label_9_data.Text)
            Label_9_sintomi.Text = systemDB.VociLingua(9999, Label_9_sintomi.Text)
            Label_9_peso.Text = systemDB.VociLingua(9999, Label_9_peso.Text)
            Label_9_pressSist.Text = systemDB.VociLingua(9999, Label_9_pressSist.Text)
            Label_9_pressDiast.Text = systemDB.VociLingua(9999, Label_9_pressDiast.Text)
            Label_9_fumo.Text = systemDB.VociLingua(9999, Label_9_fumo.Text)
            Label_9_conclusioni.Text = systemDB.VociLingua(9999, Label_9_conclusioni.Text)
            Label_9_dose1.Text = systemDB.VociLingua(9999, Label_9_dose1.Text)
            Label_9_dose2.Text = systemDB.VociLingua(9999, Label_9_dose2.Text)
            Label_9_dose3.Text = systemDB.VociLingua(9999, Label_9_dose3.Text)

            ' The tab 10 group closes the list, and the Catch below it covers every assignment
            ' above.
            CheckBox_10_soloUltimo.Text = systemDB.VociLingua(9999, CheckBox_10_soloUltimo.Text)
            Label_10_rischi.Text = systemDB.VociLingua(9999, Label_10_rischi.Text)
            Label_10_data.Text = systemDB.VociLingua(9999, Label_10_data.Text)
            Label_10_giudizioMans.Text = systemDB.VociLingua(9999, Label_10_giudizioMans.Text)
            Label_10_giudizioRI.Text = systemDB.VociLingua(9999, Label_10_giudizioRI.Text)
            Label_10_consigliMans.Text = systemDB.VociLingua(9999, Label_10_consigliMans.Text)
            Label_10_consigliRI.Text = systemDB.VociLingua(9999, Label_10_consigliRI.Text)
        Catch ex As Exception
            ' A failure is reported here and not rethrown, so a form whose captions are only
            ' partly set still opens.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Restores every filter criterion shown below to an empty or default value. Inputs are handled
    ''' in the same tab order used by LeggiLabel.
    ''' </summary>
    Private Sub Reset()
        Try
            ' The stored criteria list is cleared before any control is touched. If a later step
            ' throws, the list is already empty even though some controls still hold old values.
            _elencoSelezioneCriteri.Clear()

            ' The "both" option is checked by setting only that one radio button.
            RadioButton_1_entrambi.Checked = True
            ' Date-range fields are pairs of masked boxes (min and max). Blanking both leaves that
            ' range with no bound on either side.
            MaskedTextBox_1_dataNascMin.Text = ""
            MaskedTextBox_1_dataNascMax.Text = ""

            CheckBox_2_soloLavAtt.Checked = False
            CheckBox_2_espCancerogeni.Checked = False
            CheckBox_2_espChimici.Checked = False
            ' Setting SelectedIndex to 0 needs at least one item in the list. On an empty list
            ' WinForms throws ArgumentOutOfRangeException, which lands in the Catch and leaves
            ' every later control unreset.
            ComboBox_2_ditta.SelectedIndex = 0
            ' Combo boxes are blanked through Text, which needs no items, unlike the SelectedIndex
            ' resets used for the ditta, rischi and giudizio lists.
            ComboBox_2_RapportoLav.Text = ""
            ComboBox_2_Mansione.Text = ""
            MaskedTextBox_2_dataMin.Text = ""
            MaskedTextBox_2_dataMax.Text = ""
            TextBox_2_Rischio_1.Text = ""
            TextBox_2_Rischio_2.Text = ""
            TextBox_2_Rischio_3.Text = ""
            TextBox_2_Rischio_4.Text = ""

            TextBox_3_scolarita.Text = ""
            ComboBox_3_servMil.Text = ""
            MaskedTextBox_3_etaMenarca_min.Text = ""
            MaskedTextBox_3_etaMenarca_max.Text = ""
            TextBox_3_ciclo.Text = ""
            CheckBox_3_dismenorrea.Checked = False
            MaskedTextBox_3_etaMenopausa_min.Text = ""
            MaskedTextBox_3_etaMenopausa_max.Text = ""

            ' The five disease rows each have a combo, an age min and max pair, and an "in atto"
            ' check box. All fifteen inputs are cleared separately.
            ComboBox_4_patologia_1.Text = ""
            ComboBox_4_patologia_2.Text = ""
            ComboBox_4_patologia_3.Text = ""
            ComboBox_4_patologia_4.Text = ""
            ComboBox_4_patologia_5.Text = ""
            MaskedTextBox_4_etaMin_1.Text = ""
            MaskedTextBox_4_etaMin_2.Text = ""
            MaskedTextBox_4_etaMin_3.Text = ""
            MaskedTextBox_4_etaMin_4.Text = ""
            MaskedTextBox_4_etaMin_5.Text = ""
            MaskedTextBox_4_etaMax_1.Text = ""
            MaskedTextBox_4_etaMax_2.Text = ""
            MaskedTextBox_4_etaMax_3.Text = ""
            MaskedTextBox_4_etaMax_4.Text = ""
            MaskedTextBox_4_etaMax_5.Text = ""
            CheckBox_4_inAtto_1.Checked = False
            CheckBox_4_inAtto_2.Checked = False
            CheckBox_4_inAtto_3.Checked = False
            CheckBox_4_inAtto_4.Checked = False
            CheckBox_4_inAtto_5.Checked = False

            ' The family-history check box is cleared together with the four parent combos that
            ' follow it.
            CheckBox_5_patFam.Checked = False
            ComboBox_5_padreAffetto.Text = ""
            ComboBox_5_padreCausaDec.Text = ""
            ComboBox_5_madreAffetta.Text = ""
            ComboBox_5_madreCausaDec.Text = ""

            TextBox_6_ambito.Text = ""
            ComboBox_6_tipoDanno.Text = ""
            MaskedTextBox_6_dataMin.Text = ""
            MaskedTextBox_6_dataMax.Text = ""
            ComboBox_6_domanda.Text = ""
            MaskedTextBox_6_gradoInv.Text = ""

            TextBox_7_tipo.Text = ""
            MaskedTextBox_7_dataMin.Text = ""
            MaskedTextBox_7_dataMax.Text = ""
            ComboBox_7_risposta.Text = ""

            ' The two "nella norma" rows each have their own type box and date range, and all of
            ' them are reset.
            CheckBox_8_nellaNorma_1.Checked = False
            CheckBox_8_nellaNorma_2.Checked = False
            TextBox_8_tipo_1.Text = ""
            TextBox_8_tipo_2.Text = ""
            MaskedTextBox_8_dataMin_1.Text = ""
            MaskedTextBox_8_dataMax_1.Text = ""
            MaskedTextBox_8_dataMin_2.Text = ""
            MaskedTextBox_8_dataMax_2.Text = ""

            CheckBox_9_soloUltima.Checked = False
            TextBox_9_tipo.Text = ""
            ' Same rule as the ditta combo: the rischi list must already hold an item, or the
            ' reset stops here.
            ComboBox_9_rischi.SelectedIndex = 0
            ComboBox_9_sintomi_1.Text = ""
            ComboBox_9_sintomi_2.Text = ""
            ComboBox_9_sintomi_3.Text = ""
            ComboBox_9_sintomi_4.Text = ""
            MaskedTextBox_9_dataMin.Text = ""
            MaskedTextBox_9_dataMax.Text = ""
            MaskedTextBox_9_peso_min.Text = ""
            MaskedTextBox_9_peso_max.Text = ""
            MaskedTextBox_9_pressSist_min.Text = ""
            MaskedTextBox_9_pressSist_max.Text = ""
            MaskedTextBox_9_pressDiast_min.Text = ""
            MaskedTextBox_9_pressDiast_max.Text = ""
            CheckBox_9_insonnia.Checked = False
            ComboBox_9_fumo.Text = ""
            ComboBox_9_conclusioni.Text = ""
            TextBox_9_dose1.Text = ""
            TextBox_9_dose2.Text = ""
            TextBox_9_dose3.Text = ""
            ' Walks indexes 0 through 22, which is 23 entries, so _elencoEsami must have at least
            ' 23 elements. A shorter one throws IndexOutOfRangeException here and tab 10 is not
            ' reset.
            For i As Integer = 0 To 22
                ' Each entry's stato gets the same value, -1, whatever it held before. Entries
                ' from index 23 onward, if any exist, are left unchanged.
                _elencoEsami(i).stato = -1
            Next

            CheckBox_10_soloUltimo.Checked = False
            ' The three tab 10 combos reset by index all need a non-empty item list, like the tab
            ' 2 and tab 9 combos.
            ComboBox_10_rischi.SelectedIndex = 0
            ComboBox_10_giudizioMans.SelectedIndex = 0
            ComboBox_10_giudizioRI.SelectedIndex = 0
            ' The two consigli combos use Text instead and are cleared even when their lists are
            ' empty.
            ComboBox_10_consigliMans.Text = ""
            ComboBox_10_consigliRI.Text = ""
            MaskedTextBox_10_dataMin.Text = ""
            MaskedTextBox_10_dataMax.Text = ""

        Catch ex As Exception
            ' As in LeggiLabel, the error is reported and swallowed, so the caller cannot tell
            ' whether the reset finished.
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
