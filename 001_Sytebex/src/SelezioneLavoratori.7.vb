' Turns the advanced-search controls of the worker selection form into a flat list of criteria.
' Each criterion is a Record_SelezioneCriteri that pairs a TipoCriterioSel kind in riga with a
' value in valore. SalvaDati first runs eliminaSpazi and troncaTesti over Panel1, then empties
' _elencoSelezioneCriteri. It then reads the numbered groups of controls (the digit after the
' control type, 1 to 10) in a fixed order and adds one entry for each control that holds a usable
' value. Only after the last control has been read is the list assigned to
' _extElencoSelezioneCriteri. An exception anywhere stops the walk and skips that assignment.
Imports System.Data.OleDb

Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

    ''' <summary> salva i dati della ricerca avanzata in un vettore </summary>
    Private Sub SalvaDati()
        ' A single scratch record is reused for every criterion. Each block calls Reset(False) on
        ' it before setting riga and valore, so fields set for an earlier criterion do not carry
        ' into the next one.
        Dim appoggio As Record_SelezioneCriteri = Nothing
        Dim sesso As String
        Dim i, Stato As Integer
        ' xST holds the smoking combo's selected index shifted down by one, so the first real
        ' entry of that combo maps to 0 in the Select below.
        Dim xST As Short

        ' Everything, including the final assignment to _extElencoSelezioneCriteri, sits inside
        ' this Try. A failure at any control leaves the internal list holding only the criteria
        ' added before that control, and the external reference is not updated.
        Try

            'correzione campi stringa
            eliminaSpazi(Panel1)
            ' Both helpers run on Panel1 before any Text is read, so every emptiness, IsDate and
            ' IsNumeric test below works on the text as these calls leave it.
            troncaTesti(Panel1)

            'inizializzo l'array
            _elencoSelezioneCriteri.Clear()

            ' The two radio buttons are tested in order and at most one sex criterion is added. If
            ' neither is checked, no sex entry is stored at all, rather than an empty one.
            If RadioButton_1_maschio.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anagraf_sesso
                appoggio.valore = "M"
                _elencoSelezioneCriteri.Add(appoggio)

            ElseIf RadioButton_1_femmina.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anagraf_sesso
                appoggio.valore = "F"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' IsDate gates each date bound, so an empty or partly typed mask adds nothing. The
            ' text is stored as typed, not converted to a Date: 12/03/1980 goes into valore as
            ' that string.
            If IsDate(MaskedTextBox_1_dataNascMin.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anagraf_natoDa
                appoggio.valore = MaskedTextBox_1_dataNascMin.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The upper birth-date bound is a separate criterion from the lower one, so either
            ' bound can be given alone and produces a single entry.
            If IsDate(MaskedTextBox_1_dataNascMax.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anagraf_natoA
                appoggio.valore = MaskedTextBox_1_dataNascMax.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Checkboxes only ever contribute the value S. An unchecked box adds no entry, so this
            ' code offers no way to ask for the opposite (N) condition.
            If CheckBox_2_soloLavAtt.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_soloLavAttSN
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' SelectedValue is compared late-bound, and only a value above 0 counts as a chosen
            ' company, so 0 or a negative value means no filter. The stored valore is the
            ' SelectedValue itself, not the company text shown in the combo.
            If ComboBox_2_ditta.SelectedValue > 0 Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_ditta
                appoggio.valore = ComboBox_2_ditta.SelectedValue
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The entry displayed as < n.d. > is stored as plain n.d., so the criterion carries
            ' the bare code rather than the bracketed display text. Any other text is stored
            ' trimmed, exactly as shown.
            If ComboBox_2_RapportoLav.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_rapportoLav
                appoggio.valore = ComboBox_2_RapportoLav.Text.Trim
                If appoggio.valore = "< n.d. >" Then appoggio.valore = "n.d."
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The job combo is read by its Text, so a value typed by hand is stored just like one
            ' picked from the list.
            If ComboBox_2_Mansione.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_mansione
                appoggio.valore = ComboBox_2_Mansione.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The employment start-date range follows the same rule as birth dates: each bound is
            ' stored as raw text only when IsDate accepts it.
            If IsDate(MaskedTextBox_2_dataMin.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_dataInizioDa
                appoggio.valore = MaskedTextBox_2_dataMin.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_2_dataMax.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_dataInizioA
                appoggio.valore = MaskedTextBox_2_dataMax.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The four risk text boxes map to four distinct criterion kinds, one per box. Each
            ' filled box adds its own entry, and an empty box in the middle does not shift the
            ' numbering of the others.
            If TextBox_2_Rischio_1.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_rischio_1
                appoggio.valore = TextBox_2_Rischio_1.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If TextBox_2_Rischio_2.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_rischio_2
                appoggio.valore = TextBox_2_Rischio_2.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If TextBox_2_Rischio_3.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_rischio_3
                appoggio.valore = TextBox_2_Rischio_3.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If TextBox_2_Rischio_4.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_rischio_4
                appoggio.valore = TextBox_2_Rischio_4.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If CheckBox_2_espCancerogeni.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_espostoCancerogeno
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If CheckBox_2_espChimici.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamLav_espostoChimico
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Schooling is free text and is stored trimmed. Only text that is blank after Trim is
            ' skipped.
            If TextBox_3_scolarita.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_scolarita
                appoggio.valore = TextBox_3_scolarita.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_3_servMil.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_servMil
                appoggio.valore = ComboBox_3_servMil.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Age bounds use IsNumeric instead of IsDate. The masked text is still kept as a
            ' string, so an age of 12 is stored as the text 12.
            If IsNumeric(MaskedTextBox_3_etaMenarca_min.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_etaMenarcaDa
                appoggio.valore = MaskedTextBox_3_etaMenarca_min.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_3_etaMenarca_max.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_etaMenarcaA
                appoggio.valore = MaskedTextBox_3_etaMenarca_max.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The menstrual cycle field is free text and needs no numeric check. Any non-blank
            ' content becomes the criterion value.
            If TextBox_3_ciclo.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_cicloMestruale
                appoggio.valore = TextBox_3_ciclo.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The dysmenorrhoea box is one of the S-only checkboxes: when it is unchecked, nothing
            ' about it is recorded.
            If CheckBox_3_dismenorrea.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_dismenorrea
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The menopause age range uses the same IsNumeric gate as the menarche range, with the
            ' minimum and maximum recorded as independent entries.
            If IsNumeric(MaskedTextBox_3_etaMenopausa_min.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_etaMenopausaDa
                appoggio.valore = MaskedTextBox_3_etaMenopausa_min.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_3_etaMenopausa_max.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFis_etaMenopausaA
                appoggio.valore = MaskedTextBox_3_etaMenopausa_max.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Five pathology combos feed five numbered criterion kinds. The onset-age bounds and
            ' in-progress checkboxes below reuse the same 1 to 5 suffixes, and that suffix is the
            ' only link between a bound or a checkbox and its pathology row.
            If ComboBox_4_patologia_1.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_patologia_1
                appoggio.valore = ComboBox_4_patologia_1.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_4_patologia_2.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_patologia_2
                appoggio.valore = ComboBox_4_patologia_2.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_4_patologia_3.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_patologia_3
                appoggio.valore = ComboBox_4_patologia_3.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_4_patologia_4.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_patologia_4
                appoggio.valore = ComboBox_4_patologia_4.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_4_patologia_5.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_patologia_5
                appoggio.valore = ComboBox_4_patologia_5.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' All five lower onset-age bounds are added before any upper bound, so the list is
            ' grouped by bound rather than by pathology row. Only riga tells the entries apart,
            ' not their position.
            If IsNumeric(MaskedTextBox_4_etaMin_1.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaDa_1
                appoggio.valore = MaskedTextBox_4_etaMin_1.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMin_2.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaDa_2
                appoggio.valore = MaskedTextBox_4_etaMin_2.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMin_3.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaDa_3
                appoggio.valore = MaskedTextBox_4_etaMin_3.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMin_4.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaDa_4
                appoggio.valore = MaskedTextBox_4_etaMin_4.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMin_5.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaDa_5
                appoggio.valore = MaskedTextBox_4_etaMin_5.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The upper onset-age bounds follow the same numeric gate. A row can therefore carry
            ' only a maximum, only a minimum, both, or neither.
            If IsNumeric(MaskedTextBox_4_etaMax_1.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaA_1
                appoggio.valore = MaskedTextBox_4_etaMax_1.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMax_2.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaA_2
                appoggio.valore = MaskedTextBox_4_etaMax_2.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMax_3.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaA_3
                appoggio.valore = MaskedTextBox_4_etaMax_3.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMax_4.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaA_4
                appoggio.valore = MaskedTextBox_4_etaMax_4.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_4_etaMax_5.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_etaInsorgenzaA_5
                appoggio.valore = MaskedTextBox_4_etaMax_5.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Each in-progress box adds S under the kind numbered like its pathology row. A
            ' checked box is stored even when the matching pathology combo is blank.
            If CheckBox_4_inAtto_1.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_inAttoSN_1
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If CheckBox_4_inAtto_2.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_inAttoSN_2
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If CheckBox_4_inAtto_3.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_inAttoSN_3
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If CheckBox_4_inAtto_4.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_inAttoSN_4
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If CheckBox_4_inAtto_5.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamPat_inAttoSN_5
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The family-history flag is independent of the four parent combos below; each combo
            ' adds its own entry whether or not this box is checked.
            If CheckBox_5_patFam.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFam_patFamSN
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The father and mother combos, for condition and for cause of death, are stored by
            ' their trimmed Text, so typed values are accepted as well as listed ones.
            If ComboBox_5_padreAffetto.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFam_padreAffetto
                appoggio.valore = ComboBox_5_padreAffetto.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_5_padreCausaDec.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFam_padreCausaDec
                appoggio.valore = ComboBox_5_padreCausaDec.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_5_madreAffetta.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFam_madreAffetta
                appoggio.valore = ComboBox_5_madreAffetta.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_5_madreCausaDec.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.anamFam_madreCausaDec
                appoggio.valore = ComboBox_5_madreCausaDec.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Disability criteria start here. The scope field is free text, and the damage type
            ' combo is read by its Text.
            If TextBox_6_ambito.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.invalid_ambito
                appoggio.valore = TextBox_6_ambito.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_6_tipoDanno.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.invalid_tipoDanno
                appoggio.valore = ComboBox_6_tipoDanno.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The disability date range is gated by IsDate and stored as raw text, like the other
            ' date bounds.
            If IsDate(MaskedTextBox_6_dataMin.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.invalid_dataDa
                appoggio.valore = MaskedTextBox_6_dataMin.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_6_dataMax.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.invalid_dataA
                appoggio.valore = MaskedTextBox_6_dataMax.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The claim combo is stored as its trimmed text, not as an index or a SelectedValue.
            If ComboBox_6_domanda.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.invalid_domandaINAIL
                appoggio.valore = ComboBox_6_domanda.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The disability degree is accepted only when IsNumeric passes. A masked field left
            ' blank fails the test and adds nothing.
            If IsNumeric(MaskedTextBox_6_gradoInv.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.invalid_gradoPerc
                appoggio.valore = MaskedTextBox_6_gradoInv.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Vaccination criteria: a type text, a first-dose date range gated by IsDate, and a
            ' response combo stored by its text.
            If TextBox_7_tipo.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.vaccin_tipoVaccinazione
                appoggio.valore = TextBox_7_tipo.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_7_dataMin.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.vaccin_dose1Da
                appoggio.valore = MaskedTextBox_7_dataMin.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_7_dataMax.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.vaccin_dose1A
                appoggio.valore = MaskedTextBox_7_dataMax.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_7_risposta.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.vaccin_risposta
                appoggio.valore = ComboBox_7_risposta.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Two exam rows, each with a type, a date range and an in-norm flag, are kept apart by
            ' the _1 and _2 suffixes of their criterion kinds.
            If TextBox_8_tipo_1.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_tipoEsame_1
                appoggio.valore = TextBox_8_tipo_1.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If TextBox_8_tipo_2.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_tipoEsame_2
                appoggio.valore = TextBox_8_tipo_2.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_8_dataMin_1.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_dataDa_1
                appoggio.valore = MaskedTextBox_8_dataMin_1.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_8_dataMax_1.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_dataA_1
                appoggio.valore = MaskedTextBox_8_dataMax_1.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_8_dataMin_2.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_dataDa_2
                appoggio.valore = MaskedTextBox_8_dataMin_2.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_8_dataMax_2.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_dataA_2
                appoggio.valore = MaskedTextBox_8_dataMax_2.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The in-norm boxes add S under the kind for their own exam row, independently of
            ' whether that row's type text is filled.
            If CheckBox_8_nellaNorma_1.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_nellaNorma_1
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If CheckBox_8_nellaNorma_2.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.esami_nellaNorma_2
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The only-last-visit flag is stored as one more criterion beside the visit filters;
            ' this method does not apply it to them.
            If CheckBox_9_soloUltima.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_soloUltimaSN
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If TextBox_9_tipo.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_tipo
                appoggio.valore = TextBox_9_tipo.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Unlike the company combo, the visit risk combo accepts 0 as a real choice. Any
            ' SelectedValue above -1 is stored, and the value itself becomes valore.
            If ComboBox_9_rischi.SelectedValue > -1 Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_tipoRischio
                appoggio.valore = ComboBox_9_rischi.SelectedValue
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The visit date range is stored as raw text once IsDate accepts it.
            If IsDate(MaskedTextBox_9_dataMin.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_dataDa
                appoggio.valore = MaskedTextBox_9_dataMin.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_9_dataMax.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_dataA
                appoggio.valore = MaskedTextBox_9_dataMax.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The four symptom combos map one-to-one to visite_sintomo_1 to visite_sintomo_4, each
            ' added only when its trimmed text is non-blank.
            If ComboBox_9_sintomi_1.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_sintomo_1
                appoggio.valore = ComboBox_9_sintomi_1.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_9_sintomi_2.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_sintomo_2
                appoggio.valore = ComboBox_9_sintomi_2.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_9_sintomi_3.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_sintomo_3
                appoggio.valore = ComboBox_9_sintomi_3.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_9_sintomi_4.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_sintomo_4
                appoggio.valore = ComboBox_9_sintomi_4.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Weight and the systolic and diastolic pressure ranges each contribute separate
            ' minimum and maximum entries, gated by IsNumeric and stored as the masked text.
            If IsNumeric(MaskedTextBox_9_peso_min.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_pesoDa
                appoggio.valore = MaskedTextBox_9_peso_min.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_9_peso_max.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_pesoA
                appoggio.valore = MaskedTextBox_9_peso_max.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_9_pressSist_min.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_pressMaxDa
                appoggio.valore = MaskedTextBox_9_pressSist_min.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_9_pressSist_max.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_pressMaxA
                appoggio.valore = MaskedTextBox_9_pressSist_max.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_9_pressDiast_min.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_pressMinDa
                appoggio.valore = MaskedTextBox_9_pressDiast_min.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(MaskedTextBox_9_pressDiast_max.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_pressMinA
                appoggio.valore = MaskedTextBox_9_pressDiast_max.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' Insomnia is recorded only as S when checked, like the other flag boxes.
            If CheckBox_9_insonnia.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_insonniaSN
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_9_fumo.Text.Trim <> "" Then

                ' sesso is reused here to hold the smoking code and is reset to empty before the
                ' Select.
                sesso = ""
                ' Subtracting one makes the combo's first item the no-choice slot. Index 1 gives 0
                ' and S, index 2 gives 1 and N. Index 0, index 3 or higher, and -1 (text typed
                ' with nothing selected) all fall through to E.
                xST = CShort(ComboBox_9_fumo.SelectedIndex) - 1
                Select Case xST
                    Case 0 : sesso = "S"
                    Case 1 : sesso = "N"
                    Case Else : sesso = "E"
                End Select

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_fumo
                appoggio.valore = sesso
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The conclusions combo is stored by its trimmed text.
            If ComboBox_9_conclusioni.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_conclusioni
                appoggio.valore = ComboBox_9_conclusioni.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The three dose fields are plain text boxes, so their text is trimmed before the
            ' IsNumeric test and stored in that trimmed form.
            If IsNumeric(TextBox_9_dose1.Text.Trim) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_doseAccEspTot
                appoggio.valore = TextBox_9_dose1.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(TextBox_9_dose2.Text.Trim) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_doseEffImp
                appoggio.valore = TextBox_9_dose2.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsNumeric(TextBox_9_dose3.Text.Trim) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.visite_doseAccMani
                appoggio.valore = TextBox_9_dose3.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            'conclusioni singoli esami
            For i = 0 To 22
                ' _elencoEsami is read at indexes 0 to 22, one slot per exam outcome. A stato of
                ' -1 or less means no outcome was picked, and that slot is skipped. Any other
                ' stato is stored under the kind numbered one higher than the index.
                If _elencoEsami(i).stato > -1 Then
                    appoggio.Reset(False)
                    ' The Select maps index i to visite_statoEQ_(i+1): i = 0 gives
                    ' visite_statoEQ_1, and i = 5 gives visite_statoEQ_6. Within this loop, Case
                    ' Else is reached only by i = 22, giving visite_statoEQ_23.
                    Select Case i
                        Case 0
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_1
                        Case 1
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_2
                        Case 2
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_3
                        Case 3
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_4
                        Case 4
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_5
                        Case 5
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_6
                        Case 6
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_7
                        Case 7
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_8
                        Case 8
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_9
                        Case 9
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_10
                        Case 10
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_11
                        Case 11
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_12
                        Case 12
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_13
                        Case 13
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_14
                        Case 14
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_15
                        Case 15
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_16
                        Case 16
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_17
                        Case 17
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_18
                        Case 18
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_19
                        Case 19
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_20
                        Case 20
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_21
                        Case 21
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_22
                        Case Else
                            appoggio.riga = TipoCriterioSel.visite_statoEQ_23
                    End Select
                    ' valore receives the stato number itself. For example, a stato of 2 at index
                    ' 4 adds a visite_statoEQ_5 entry with the value 2.
                    appoggio.valore = _elencoEsami(i).stato
                    _elencoSelezioneCriteri.Add(appoggio)
                End If
            Next

            ' Judgement criteria start here. The only-last flag is again stored as S, beside the
            ' other filters, without being applied here.
            If CheckBox_10_soloUltimo.Checked = True Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_soloUltimoSN
                appoggio.valore = "S"
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' As with the visit risk combo, any SelectedValue above -1 counts, so a value of 0 is
            ' kept as a real choice.
            If ComboBox_10_rischi.SelectedValue > -1 Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_tipoRischio
                appoggio.valore = ComboBox_10_rischi.SelectedValue
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The judgement date range follows the IsDate rule and keeps the typed text.
            If IsDate(MaskedTextBox_10_dataMin.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_dataDa
                appoggio.valore = MaskedTextBox_10_dataMin.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If IsDate(MaskedTextBox_10_dataMax.Text) Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_dataA
                appoggio.valore = MaskedTextBox_10_dataMax.Text
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' For the two judgement combos, index 0 is the no-choice entry. Any later pick stores
            ' its position rather than its text, so the third item (index 2) is saved as 2, and
            ' the meaning of a stored value depends on the order of the combo's items.
            If ComboBox_10_giudizioMans.SelectedIndex > 0 Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_giudizioMans
                appoggio.valore = ComboBox_10_giudizioMans.SelectedIndex
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_10_giudizioRI.SelectedIndex > 0 Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_giudizioRI
                appoggio.valore = ComboBox_10_giudizioRI.SelectedIndex
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            ' The two advice combos, for the job and for the RI judgement, are stored by their
            ' trimmed text.
            If ComboBox_10_consigliMans.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_consigliMans
                appoggio.valore = ComboBox_10_consigliMans.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            If ComboBox_10_consigliRI.Text.Trim <> "" Then

                appoggio.Reset(False)
                appoggio.riga = TipoCriterioSel.giudizi_consigliRI
                appoggio.valore = ComboBox_10_consigliRI.Text.Trim
                _elencoSelezioneCriteri.Add(appoggio)

            End If

            'assegno il vettore alla struttura esterna
            _extElencoSelezioneCriteri = _elencoSelezioneCriteri

        Catch ex As Exception

            ' When execution reaches here, the assignment to _extElencoSelezioneCriteri has been
            ' skipped and the internal list may be only partly filled. This method passes the
            ' exception to ExceptionMessage and does not rethrow it.
            ExceptionMessage(ex)

        End Try

    End Sub

End Class
