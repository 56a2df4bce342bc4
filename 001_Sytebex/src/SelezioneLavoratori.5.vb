' Carica refills the worker-selection form from a saved list of selection criteria, one criterion
' per record. It calls Reset first, takes the externally held list into _elencoSelezioneCriteri,
' and walks it in order, using each record's riga code to choose the control that receives the
' record's valore string. Controls are grouped by the number in their names, from 1 for the sex
' and birth-date fields to 10 for the giudizi fields; only the visite_statoEQ codes write into
' _elencoEsami rather than into a control. A failure on any record stops the walk and is reported
' through FunzioniGen.ExceptionMessage, so controls filled before that record keep their new
' values.
Partial Public Class SelezioneLavoratori
    Inherits System.Windows.Forms.Form

#Region "Private Methods"

    ''' <summary>
    ''' Every value arrives as a string and is turned back into control state by its riga code.
    ''' Flags count as checked only for "S". Dates, ages and ranges go into masked boxes unchanged.
    ''' Two combo styles are used: some are chosen by bound value, others by position, and the rest
    ''' by text.
    ''' </summary>
    Private Sub Carica()

        Try

            ' Reset runs before any control is filled, so it cannot overwrite the values loaded
            ' below. A criterion missing from the list leaves its control in whatever state Reset
            ' produced.
            Reset()

            ' The field takes the value of _extElencoSelezioneCriteri. If that is Nothing, the For
            ' Each below throws NullReferenceException, which the Catch reports, and no control is
            ' filled.
            _elencoSelezioneCriteri = _extElencoSelezioneCriteri

            ' Records are applied in list order. If two records share a riga code, the later one
            ' wins, because each Case simply overwrites the control.
            For Each rec As Record_SelezioneCriteri In _elencoSelezioneCriteri

                ' A riga code that matches none of the Cases is skipped without error. Adding a
                ' new criterion therefore needs its own Case here or it will never reach the form.
                Select Case rec.riga
                    Case FunzioniLoc.TipoCriterioSel.anagraf_sesso
                        ' Only "M" and "F" choose a radio button. Any other valore, including an
                        ' empty string, leaves both buttons as Reset left them.
                        If rec.valore = "M" Then
                            RadioButton_1_maschio.Checked = True
                        ElseIf rec.valore = "F" Then
                            RadioButton_1_femmina.Checked = True
                        End If

                    Case FunzioniLoc.TipoCriterioSel.anagraf_natoDa
                        ' Birth-date bounds are stored as the text the masked box shows and are
                        ' written back as is. The stored format has to suit the box's mask.
                        MaskedTextBox_1_dataNascMin.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anagraf_natoA
                        MaskedTextBox_1_dataNascMax.Text = rec.valore

                    Case FunzioniLoc.TipoCriterioSel.anamLav_soloLavAttSN
                        ' Any valore other than "S" unchecks, including "N", an empty string or a
                        ' lowercase "s" under the default binary comparison.
                        CheckBox_2_soloLavAtt.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.anamLav_ditta
                        ' The ditta combo is chosen by bound value, so valore must hold an integer
                        ' string, for example "12" becomes 12. A non-numeric string makes CInt
                        ' throw, and the Catch then ends the loop here. Decimal text is rounded by
                        ' CInt, so "2.5" gives 2 and "3.5" gives 4.
                        ComboBox_2_ditta.SelectedValue = CInt(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.anamLav_rapportoLav
                        ' Rapporto and mansione are restored by displayed text, not by value, so
                        ' the saved string must match the text as shown.
                        ComboBox_2_RapportoLav.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_mansione
                        ComboBox_2_Mansione.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_dataInizioDa
                        MaskedTextBox_2_dataMin.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_dataInizioA
                        MaskedTextBox_2_dataMax.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_rischio_1
                        ' The four risk boxes each take their own criterion, so an empty slot is
                        ' simply absent from the list.
                        TextBox_2_Rischio_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_rischio_2
                        TextBox_2_Rischio_2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_rischio_3
                        TextBox_2_Rischio_3.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_rischio_4
                        TextBox_2_Rischio_4.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamLav_espostoCancerogeno
                        CheckBox_2_espCancerogeni.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.anamLav_espostoChimico
                        CheckBox_2_espChimici.Checked = (rec.valore = "S")

                    Case FunzioniLoc.TipoCriterioSel.anamFis_scolarita
                        ' Group 3 fields are restored as plain text or masked text, with the same
                        ' "S" rule for the dismenorrea flag.
                        TextBox_3_scolarita.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFis_servMil
                        ComboBox_3_servMil.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFis_etaMenarcaDa
                        ' Menarche and menopause ages come in min and max pairs, filled
                        ' independently. One bound can be restored without the other.
                        MaskedTextBox_3_etaMenarca_min.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFis_etaMenarcaA
                        MaskedTextBox_3_etaMenarca_max.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFis_cicloMestruale
                        TextBox_3_ciclo.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFis_dismenorrea
                        CheckBox_3_dismenorrea.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.anamFis_etaMenopausaDa
                        MaskedTextBox_3_etaMenopausa_min.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFis_etaMenopausaA
                        MaskedTextBox_3_etaMenopausa_max.Text = rec.valore

                    Case FunzioniLoc.TipoCriterioSel.anamPat_patologia_1
                        ' Five pathology rows follow, each with four criteria: name, onset-age
                        ' minimum, onset-age maximum and an in-progress flag. The suffix of the
                        ' riga code picks the row, so patologia_3 and inAttoSN_3 both land in row
                        ' 3.
                        ComboBox_4_patologia_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaDa_1
                        MaskedTextBox_4_etaMin_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaA_1
                        MaskedTextBox_4_etaMax_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_inAttoSN_1
                        CheckBox_4_inAtto_1.Checked = (rec.valore = "S")

                    Case FunzioniLoc.TipoCriterioSel.anamPat_patologia_2
                        ComboBox_4_patologia_2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaDa_2
                        MaskedTextBox_4_etaMin_2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaA_2
                        MaskedTextBox_4_etaMax_2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_inAttoSN_2
                        CheckBox_4_inAtto_2.Checked = (rec.valore = "S")

                    Case FunzioniLoc.TipoCriterioSel.anamPat_patologia_3
                        ComboBox_4_patologia_3.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaDa_3
                        MaskedTextBox_4_etaMin_3.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaA_3
                        MaskedTextBox_4_etaMax_3.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_inAttoSN_3
                        CheckBox_4_inAtto_3.Checked = (rec.valore = "S")

                    Case FunzioniLoc.TipoCriterioSel.anamPat_patologia_4
                        ComboBox_4_patologia_4.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaDa_4
                        MaskedTextBox_4_etaMin_4.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaA_4
                        MaskedTextBox_4_etaMax_4.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_inAttoSN_4
                        CheckBox_4_inAtto_4.Checked = (rec.valore = "S")

                    Case FunzioniLoc.TipoCriterioSel.anamPat_patologia_5
                        ComboBox_4_patologia_5.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaDa_5
                        MaskedTextBox_4_etaMin_5.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_etaInsorgenzaA_5
                        MaskedTextBox_4_etaMax_5.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamPat_inAttoSN_5
                        CheckBox_4_inAtto_5.Checked = (rec.valore = "S")

                    Case FunzioniLoc.TipoCriterioSel.anamFam_patFamSN
                        ' Group 5 is the family-history block. One "S" flag is followed by four
                        ' combos restored by text.
                        CheckBox_5_patFam.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.anamFam_padreAffetto
                        ComboBox_5_padreAffetto.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFam_padreCausaDec
                        ComboBox_5_padreCausaDec.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFam_madreAffetta
                        ComboBox_5_madreAffetta.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.anamFam_madreCausaDec
                        ComboBox_5_madreCausaDec.Text = rec.valore

                    Case FunzioniLoc.TipoCriterioSel.invalid_ambito
                        ' Group 6 fields are restored by text. This includes the percentage, which
                        ' goes into a masked box unconverted.
                        TextBox_6_ambito.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.invalid_tipoDanno
                        ComboBox_6_tipoDanno.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.invalid_dataDa
                        MaskedTextBox_6_dataMin.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.invalid_dataA
                        MaskedTextBox_6_dataMax.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.invalid_domandaINAIL
                        ComboBox_6_domanda.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.invalid_gradoPerc
                        MaskedTextBox_6_gradoInv.Text = rec.valore

                    Case FunzioniLoc.TipoCriterioSel.vaccin_tipoVaccinazione
                        ' Group 7 holds the vaccination type, the first-dose date range and the
                        ' response, with the response restored by combo text.
                        TextBox_7_tipo.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.vaccin_dose1Da
                        MaskedTextBox_7_dataMin.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.vaccin_dose1A
                        MaskedTextBox_7_dataMax.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.vaccin_risposta
                        ComboBox_7_risposta.Text = rec.valore

                    Case FunzioniLoc.TipoCriterioSel.esami_tipoEsame_1
                        ' Group 8 holds two exam rows. Each row's type, in-norm flag and date
                        ' range are keyed by the _1 or _2 suffix.
                        TextBox_8_tipo_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.esami_nellaNorma_1
                        CheckBox_8_nellaNorma_1.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.esami_dataDa_1
                        MaskedTextBox_8_dataMin_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.esami_dataA_1
                        MaskedTextBox_8_dataMax_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.esami_tipoEsame_2
                        TextBox_8_tipo_2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.esami_nellaNorma_2
                        CheckBox_8_nellaNorma_2.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.esami_dataDa_2
                        MaskedTextBox_8_dataMin_2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.esami_dataA_2
                        MaskedTextBox_8_dataMax_2.Text = rec.valore

                    Case FunzioniLoc.TipoCriterioSel.visite_soloUltimaSN
                        ' Group 9 starts here with the visite criteria. Most are text or flags;
                        ' the risk combo is chosen by value, smoking by position and the EQ states
                        ' go to _elencoEsami.
                        CheckBox_9_soloUltima.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.visite_tipo
                        TextBox_9_tipo.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_dataDa
                        MaskedTextBox_9_dataMin.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_dataA
                        MaskedTextBox_9_dataMax.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_tipoRischio
                        ' This follows the same rule as the ditta combo: valore must convert with
                        ' CInt, or the exception stops the remaining records from loading.
                        ComboBox_9_rischi.SelectedValue = CInt(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_sintomo_1
                        ' Up to four symptoms are restored by combo text, one criterion per slot.
                        ComboBox_9_sintomi_1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_sintomo_2
                        ComboBox_9_sintomi_2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_sintomo_3
                        ComboBox_9_sintomi_3.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_sintomo_4
                        ComboBox_9_sintomi_4.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_pesoDa
                        ' Weight bounds, like all the numeric ranges here, are kept as text and
                        ' not parsed.
                        MaskedTextBox_9_peso_min.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_pesoA
                        MaskedTextBox_9_peso_max.Text = rec.valore
                    ' The pressMax criteria fill the pressSist boxes and the pressMin criteria
                    ' fill the pressDiast boxes. Whatever writes these criteria has to use the
                    ' same pairing, or the ranges come back in the other fields.
                    Case FunzioniLoc.TipoCriterioSel.visite_pressMaxDa
                        MaskedTextBox_9_pressSist_min.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_pressMaxA
                        MaskedTextBox_9_pressSist_max.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_pressMinDa
                        MaskedTextBox_9_pressDiast_min.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_pressMinA
                        MaskedTextBox_9_pressDiast_max.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_insonniaSN
                        CheckBox_9_insonnia.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.visite_fumo
                        ' Smoking is saved as a letter and restored as a list position: "S" gives
                        ' 1, "N" gives 2 and "E" gives 3. Index 0 is never set by this code. Any
                        ' other letter leaves the selection as Reset left it. The combo needs at
                        ' least four items, or SelectedIndex throws ArgumentOutOfRangeException.
                        Select Case rec.valore
                            Case "S"
                                ComboBox_9_fumo.SelectedIndex = 1
                            Case "N"
                                ComboBox_9_fumo.SelectedIndex = 2
                            Case "E"
                                ComboBox_9_fumo.SelectedIndex = 3
                        End Select
                    Case FunzioniLoc.TipoCriterioSel.visite_conclusioni
                        ComboBox_9_conclusioni.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_doseAccEspTot
                        ' The three dose criteria fill three text boxes in the order total
                        ' exposure, hands, then effective.
                        TextBox_9_dose1.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_doseAccMani
                        TextBox_9_dose2.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_doseEffImp
                        TextBox_9_dose3.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_1
                        ' The criteria visite_statoEQ_1 to visite_statoEQ_23 map to positions 0 to
                        ' 22 of _elencoEsami. That list must already hold at least 23 items when
                        ' this runs, or indexing throws. valore must convert to a Short, from -32768
                        ' to 32767.
                        _elencoEsami(0).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_2
                        ' The list index is always the suffix minus one. For example,
                        ' visite_statoEQ_2 with valore "1" sets _elencoEsami(1).stato to 1. Only
                        ' stato changes; the rest of each item is left as it is.
                        _elencoEsami(1).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_3
                        _elencoEsami(2).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_4
                        _elencoEsami(3).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_5
                        _elencoEsami(4).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_6
                        _elencoEsami(5).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_7
                        _elencoEsami(6).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_8
                        _elencoEsami(7).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_9
                        _elencoEsami(8).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_10
                        _elencoEsami(9).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_11
                        _elencoEsami(10).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_12
                        _elencoEsami(11).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_13
                        _elencoEsami(12).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_14
                        _elencoEsami(13).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_15
                        _elencoEsami(14).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_16
                        _elencoEsami(15).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_17
                        _elencoEsami(16).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_18
                        _elencoEsami(17).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_19
                        _elencoEsami(18).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_20
                        _elencoEsami(19).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_21
                        _elencoEsami(20).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_22
                        _elencoEsami(21).stato = CShort(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.visite_statoEQ_23
                        ' visite_statoEQ_23 is the last mapped state, and it writes position 22.
                        _elencoEsami(22).stato = CShort(rec.valore)

                    Case FunzioniLoc.TipoCriterioSel.giudizi_soloUltimoSN
                        ' Group 10 holds the giudizi criteria. The only-last flag and the date
                        ' range are handled like their visite counterparts.
                        CheckBox_10_soloUltimo.Checked = (rec.valore = "S")
                    Case FunzioniLoc.TipoCriterioSel.giudizi_dataDa
                        MaskedTextBox_10_dataMin.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.giudizi_dataA
                        MaskedTextBox_10_dataMax.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.giudizi_tipoRischio
                        ' The risk combo here is again chosen by bound value, with the same CInt
                        ' requirement and the same failure mode.
                        ComboBox_10_rischi.SelectedValue = CInt(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.giudizi_giudizioMans
                        ' Both judgment combos store a list position, not a value or text. For
                        ' example, "2" selects the third item and "-1" clears the selection. A
                        ' number of Items.Count or more throws ArgumentOutOfRangeException, and so
                        ' does any number below -1.
                        ComboBox_10_giudizioMans.SelectedIndex = CInt(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.giudizi_giudizioRI
                        ComboBox_10_giudizioRI.SelectedIndex = CInt(rec.valore)
                    Case FunzioniLoc.TipoCriterioSel.giudizi_consigliMans
                        ' Advice fields are restored by displayed text, so wording changes in the
                        ' combo lists can stop old criteria from matching.
                        ComboBox_10_consigliMans.Text = rec.valore
                    Case FunzioniLoc.TipoCriterioSel.giudizi_consigliRI
                        ComboBox_10_consigliRI.Text = rec.valore
                End Select

            Next

        Catch ex As Exception
            ' The handler sits outside the loop, so the first failing record ends loading for all
            ' records after it. Carica still returns normally, and the caller cannot tell that
            ' loading was partial except through the message shown here.
            FunzioniGen.ExceptionMessage(ex)
        End Try

    End Sub

#End Region

End Class
