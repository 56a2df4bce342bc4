' Turns a list of search criteria into a readable multi-line summary, grouped under the name of
' the data table each criterion belongs to. The single function walks the list once. Each
' criterion's riga code picks its table heading by hundreds and its line text by exact match
' against TipoCriterioSel, while sel.valore supplies the value shown. Labels come from
' systemDB.VociLingua and coded values from systemDB.VociLinguaElenco, company names from
' GetAttributo and exam names from a Record_Lav_Visite. Any exception is reported through
' ExceptionMessage and yields an empty string instead of a partial summary.
Imports System.Data.OleDb
Imports GestioneDB

Imports System
Imports System.Drawing.Printing
Imports System.Data.Odbc


Partial Public Class DbArchivio


#Region "GetDescrizioneSelezioneCriteri"
   ''' <summary>
   ''' Returns an empty string for an empty list, and also when every criterion has a blank value.
   ''' Headings and lines keep the order of the input list, so the caller's ordering decides the
   ''' layout. Each heading is written at most once, when the first non-blank criterion of its table
   ''' is met. Criteria of that table which come after another table's criteria therefore appear
   ''' under that other heading. Example for a sex and a visit-type criterion: "DATI ANAGRAFICI",
   ''' CrLf, "Sesso = X", CrLf, CrLf, "VISITE", CrLf, "Tipo visita = Y".
   ''' </summary>
   Friend Function GetDescrizioneSelezioneCriteri(ByVal elencoSelezioneCriteri As List(Of Record_SelezioneCriteri)) As String
      ' Accumulates the whole summary; both the heading step and the line step test it for
      ' emptiness so that no separator is written before the first entry.
      Dim risultato As String = ""

      Try
         ' Ten headings, one per table: slot n serves riga codes from (n+1)*100 to (n+1)*100+99. A
         ' slot is blanked once its heading has been written, which is how the loop remembers
         ' which headings are already in the output.
         Dim elencoTabelle As String() = New String(9) {}
         elencoTabelle(0) = systemDB.VociLingua(3686, _
              "Dati anagrafici")
         elencoTabelle(1) = systemDB.VociLingua(3687, _
         "Anamnesi lavorativa")
         elencoTabelle(2) = systemDB.VociLingua(3699, _
         "Anamnesi fisiologica")
         elencoTabelle(3) = systemDB.VociLingua(3700, _
         "Anamnesi patologica")
         elencoTabelle(4) = systemDB.VociLingua(3701, _
         "Anamnesi familiare")
         elencoTabelle(5) = systemDB.VociLingua(3713, _
         "Invalidità")
         elencoTabelle(6) = systemDB.VociLingua(3714, _
         "Vaccinazioni")
         elencoTabelle(7) = systemDB.VociLingua(3715, _
         "Esami strumentali")
         elencoTabelle(8) = systemDB.VociLingua(3723, _
         "Visite")
         elencoTabelle(9) = systemDB.VociLingua(9999, _
         "Giudizi")

         ' Supplies the exam list read by the visite_statoEQ criteria, whose tipo and nome are
         ' taken from recLav.elencoEsami(idxEsame). Reset(True) is the only preparation it gets,
         ' and the same record serves every criterion in the list.
         Dim recLav As New Record_Lav_Visite
         recLav.Reset(True)

         ' One pass over the list; each criterion adds at most one heading and at most one line.
         For Each sel As Record_SelezioneCriteri In elencoSelezioneCriteri
            ' Starts empty on each pass; a criterion whose branch writes nothing, or whose riga
            ' matches no Case, adds no line.
            Dim strValore As String = ""

            ' -99 marks a criterion that is not an exam state. It is reset on every pass so an
            ' index set by one criterion cannot carry over to the next, and only the
            ' visite_statoEQ cases change it.
            Dim idxEsame As Integer = -99

            ' Criteria with a blank or all-space value are skipped entirely, with no heading and
            ' no line. This includes the flag criteria such as soloUltimaSN, whose line shows no
            ' value but still needs a non-blank valore to appear.
            If sel.valore.Trim <> "" Then
               ' se devo scrivere il titolo della tabella
               Dim idxTabella As Integer = Int(sel.riga / 100) - 1
               ' The riga code maps to its heading by hundreds: riga 305 gives Int(3.05) - 1 = 2,
               ' the Anamnesi fisiologica slot, and riga 1010 gives 9, Giudizi. A code below 100
               ' or from 1100 up indexes outside the ten slots, and the exception ends the whole
               ' call through the Catch. The heading is written even when the Select below
               ' produces no line for this criterion.
               If elencoTabelle(idxTabella) <> "" Then
                  ' Headings after the first are preceded by two CrLf, leaving one empty line
                  ' between table groups. The heading is upper-cased, and its slot is cleared so
                  ' it is not written again.
                  If risultato <> "" Then risultato &= ControlChars.CrLf & ControlChars.CrLf
                  risultato &= elencoTabelle(idxTabella).ToUpper
                  elencoTabelle(idxTabella) = ""
               End If
               ' controllo i vari criteri di selezione
               Select Case sel.riga
                  ' Each Case builds one line from label, comparison sign and raw value. The Da/A
                  ' pairs become >= and <= lines, so a range given with both ends shows as two
                  ' separate lines.
                  Case TipoCriterioSel.anagraf_sesso
                     strValore = systemDB.VociLingua(3688, _
                        "Sesso") & " = " & sel.valore
                  Case TipoCriterioSel.anagraf_natoDa
                     strValore = systemDB.VociLingua(3689, _
                        "Data di nascita") & " >= " & sel.valore
                  Case TipoCriterioSel.anagraf_natoA
                     strValore = systemDB.VociLingua(3689, _
                        "Data di nascita") & " <= " & sel.valore
                  ' Flag criteria such as this one show only their bracketed label; the value
                  ' itself is never printed.
                  Case TipoCriterioSel.anamLav_soloLavAttSN
                     strValore = systemDB.VociLingua(3749, _
                        "[Solo lavoro attuale]")
                  Case TipoCriterioSel.anamLav_ditta
                     ' The ditta criterion carries a numeric id, not text, and the name fetched
                     ' with GetAttributo is shown instead of the id. A non-numeric value leaves
                     ' strValore empty, so only the heading can appear.
                     If IsNumeric(sel.valore) Then
                        Dim idDitta As Integer = 0
                        Dim ditta As String = ""
                        ' CType on a numeric string rounds rather than truncates, so "12.6" looks
                        ' up id 13. A numeric value too large for Integer raises an exception that
                        ' empties the whole result; the same holds for every CType below.
                        idDitta = CType(sel.valore, Integer)
                        ditta = GetAttributo("D_nomeDittaReparto", idDitta, _
                                                  #1/1/1900#, #1/1/1900#, "", 0)
                        strValore = systemDB.VociLingua(3690, _
                           "Ditta/Reparto") & " = " & ditta
                     End If
                  Case TipoCriterioSel.anamLav_rapportoLav
                     strValore = systemDB.VociLingua(9999, _
                        "Rapporto di lavoro") & " = " & sel.valore
                  Case TipoCriterioSel.anamLav_mansione
                     strValore = systemDB.VociLingua(3691, _
                        "Lavorazione/Mansione") & " = " & sel.valore
                  Case TipoCriterioSel.anamLav_dataInizioDa
                     strValore = systemDB.VociLingua(3698, _
                        "Data di inizio") & " >= " & sel.valore
                  Case TipoCriterioSel.anamLav_dataInizioA
                     strValore = systemDB.VociLingua(3698, _
                        "Data di inizio") & " <= " & sel.valore
                  ' The four risk slots share one label, so each filled slot yields its own
                  ' "Rischio = ..." line that looks alike apart from the value.
                  Case TipoCriterioSel.anamLav_rischio_1, _
                           TipoCriterioSel.anamLav_rischio_2, _
                          TipoCriterioSel.anamLav_rischio_3, _
                        TipoCriterioSel.anamLav_rischio_4
                     strValore = systemDB.VociLingua(3692, _
                        "Rischio") & " = " & sel.valore
                  ' The exposure criteria are shown as bare labels, like the flags; their value
                  ' only decides, through the blank test above, whether the line appears.
                  Case TipoCriterioSel.anamLav_espostoCancerogeno
                     strValore = systemDB.VociLingua(5437, _
                        "Esposti a cancerogeni")
                  Case TipoCriterioSel.anamLav_espostoChimico
                     strValore = systemDB.VociLingua(5438, _
                        "Esposti a rischio chimico")
                  Case TipoCriterioSel.anamFis_scolarita
                     strValore = systemDB.VociLingua(3702, _
                        "Scolarità") & " = " & sel.valore
                  Case TipoCriterioSel.anamFis_servMil
                     strValore = systemDB.VociLingua(3751, _
                        "Servizio militare") & " = " & sel.valore
                  Case TipoCriterioSel.anamFis_etaMenarcaDa
                     strValore = systemDB.VociLingua(3703, _
                        "Età menarca") & " >= " & sel.valore
                  Case TipoCriterioSel.anamFis_etaMenarcaA
                     strValore = systemDB.VociLingua(3703, _
                        "Età menarca") & " <= " & sel.valore
                  Case TipoCriterioSel.anamFis_cicloMestruale
                     strValore = systemDB.VociLingua(3704, _
                        "Ciclo mestruale") & " = " & sel.valore
                  Case TipoCriterioSel.anamFis_dismenorrea
                     strValore = systemDB.VociLingua(3705, _
                        "Dismenorrea") & " = " & sel.valore
                  Case TipoCriterioSel.anamFis_etaMenopausaDa
                     strValore = systemDB.VociLingua(3706, _
                        "Età menopausa") & " >= " & sel.valore
                  Case TipoCriterioSel.anamFis_etaMenopausaA
                     strValore = systemDB.VociLingua(3706, _
                        "Età menopausa") & " <= " & sel.valore

                  ' The five pathology groups (pathology, onset age range, in atto) use the same
                  ' labels, so the lines of different groups can only be told apart by their
                  ' order.
                  Case TipoCriterioSel.anamPat_patologia_1
                     strValore = systemDB.VociLingua(3707, _
                        "Patologia") & " = " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaDa_1
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " >= " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaA_1
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " <= " & sel.valore
                  Case TipoCriterioSel.anamPat_inAttoSN_1
                     strValore = systemDB.VociLingua(3726, _
                        "In atto") & " = " & sel.valore

                  Case TipoCriterioSel.anamPat_patologia_2
                     strValore = systemDB.VociLingua(3707, _
                        "Patologia") & " = " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaDa_2
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " >= " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaA_2
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " <= " & sel.valore
                  Case TipoCriterioSel.anamPat_inAttoSN_2
                     strValore = systemDB.VociLingua(3726, _
                        "In atto") & " = " & sel.valore

                  Case TipoCriterioSel.anamPat_patologia_3
                     strValore = systemDB.VociLingua(3707, _
                        "Patologia") & " = " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaDa_3
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " >= " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaA_3
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " <= " & sel.valore
                  Case TipoCriterioSel.anamPat_inAttoSN_3
                     strValore = systemDB.VociLingua(3726, _
                        "In atto") & " = " & sel.valore

                  Case TipoCriterioSel.anamPat_patologia_4
                     strValore = systemDB.VociLingua(3707, _
                        "Patologia") & " = " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaDa_4
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " >= " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaA_4
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " <= " & sel.valore
                  Case TipoCriterioSel.anamPat_inAttoSN_4
                     strValore = systemDB.VociLingua(3726, _
                        "In atto") & " = " & sel.valore

                  Case TipoCriterioSel.anamPat_patologia_5
                     strValore = systemDB.VociLingua(3707, _
                        "Patologia") & " = " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaDa_5
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " >= " & sel.valore
                  Case TipoCriterioSel.anamPat_etaInsorgenzaA_5
                     strValore = systemDB.VociLingua(3722, _
                        "Età insorgenza") & " <= " & sel.valore
                  Case TipoCriterioSel.anamPat_inAttoSN_5
                     strValore = systemDB.VociLingua(3726, _
                        "In atto") & " = " & sel.valore

                  Case TipoCriterioSel.anamFam_patFamSN
                     strValore = systemDB.VociLingua(3708, _
                        "Patologie familiari") & " = " & sel.valore
                  Case TipoCriterioSel.anamFam_padreAffetto
                     strValore = systemDB.VociLingua(3709, _
                        "Padre affetto da") & " = " & sel.valore
                  Case TipoCriterioSel.anamFam_padreCausaDec
                     strValore = systemDB.VociLingua(3710, _
                        "Causa decesso padre") & " = " & sel.valore
                  Case TipoCriterioSel.anamFam_madreAffetta
                     strValore = systemDB.VociLingua(3711, _
                        "Madre affetta da") & " = " & sel.valore
                  Case TipoCriterioSel.anamFam_madreCausaDec
                     strValore = systemDB.VociLingua(3712, _
                        "Causa decesso madre") & " = " & sel.valore

                  Case TipoCriterioSel.invalid_ambito
                     strValore = systemDB.VociLingua(3716, _
                        "Ambito") & " = " & sel.valore
                  Case TipoCriterioSel.invalid_tipoDanno
                     strValore = systemDB.VociLingua(3717, _
                        "Tipo danno") & " = " & sel.valore
                  Case TipoCriterioSel.invalid_dataDa
                     strValore = systemDB.VociLingua(3718, _
                        "Data") & " >= " & sel.valore
                  Case TipoCriterioSel.invalid_dataA
                     strValore = systemDB.VociLingua(3718, _
                        "Data") & " <= " & sel.valore
                  Case TipoCriterioSel.invalid_domandaINAIL
                     strValore = systemDB.VociLingua(3752, _
                        "Stato domanda") & " = " & sel.valore
                  ' Disability grade is the only criterion with a unit: the value is followed by a
                  ' percent sign, so "5" prints as ">= 5%".
                  Case TipoCriterioSel.invalid_gradoPerc
                     strValore = systemDB.VociLingua(3753, _
                        "Grado di invalidità") & " >= " & sel.valore & "%"

                  Case TipoCriterioSel.vaccin_tipoVaccinazione
                     strValore = systemDB.VociLingua(3719, _
                        "Tipo vaccinazione") & " = " & sel.valore
                  Case TipoCriterioSel.vaccin_dose1Da
                     strValore = systemDB.VociLingua(5247, _
                        "Data dose") & " >= " & sel.valore
                  Case TipoCriterioSel.vaccin_dose1A
                     strValore = systemDB.VociLingua(5247, _
                        "Data dose") & " <= " & sel.valore
                  Case TipoCriterioSel.vaccin_risposta
                     strValore = systemDB.VociLingua(3754, _
                        "Risposta") & " = " & sel.valore

                  Case TipoCriterioSel.esami_tipoEsame_1
                     strValore = systemDB.VociLingua(3721, _
                        "Tipo esame") & " = " & sel.valore
                  Case TipoCriterioSel.esami_nellaNorma_1
                     strValore = systemDB.VociLingua(9999, _
                        "Nella norma") & " = " & sel.valore
                  Case TipoCriterioSel.esami_dataDa_1
                     strValore = systemDB.VociLingua(3718, _
                        "Data") & " >= " & sel.valore
                  Case TipoCriterioSel.esami_dataA_1
                     strValore = systemDB.VociLingua(3718, _
                        "Data") & " <= " & sel.valore
                  Case TipoCriterioSel.esami_tipoEsame_2
                     strValore = systemDB.VociLingua(3721, _
                        "Tipo esame") & " = " & sel.valore
                  Case TipoCriterioSel.esami_nellaNorma_2
                     strValore = systemDB.VociLingua(9999, _
                        "Nella norma") & " = " & sel.valore
                  Case TipoCriterioSel.esami_dataDa_2
                     strValore = systemDB.VociLingua(3718, _
                        "Data") & " >= " & sel.valore
                  Case TipoCriterioSel.esami_dataA_2
                     strValore = systemDB.VociLingua(3718, _
                        "Data") & " <= " & sel.valore

                  Case TipoCriterioSel.visite_soloUltimaSN
                     strValore = systemDB.VociLingua(3747, _
                        "[Solo ultima visita]")
                  Case TipoCriterioSel.visite_tipo
                     strValore = systemDB.VociLingua(3739, _
                        "Tipo visita") & " = " & sel.valore
                  Case TipoCriterioSel.visite_dataDa
                     strValore = systemDB.VociLingua(3740, _
                        "Data") & " >= " & sel.valore
                  Case TipoCriterioSel.visite_dataA
                     strValore = systemDB.VociLingua(3740, _
                        "Data") & " <= " & sel.valore
                  Case TipoCriterioSel.visite_tipoRischio
                     ' Risk type is stored as a numeric code and shown as its text from the
                     ' TipoRischio list of VociLinguaElenco. A non-numeric value gives no line,
                     ' and the giudizi risk type below works the same way.
                     If IsNumeric(sel.valore) Then
                        Dim idRischio As Integer = 0
                        idRischio = CType(sel.valore, Integer)
                        strValore = systemDB.VociLingua(3744, _
                           "Rischi") & " = " & systemDB.VociLinguaElenco("TipoRischio", _
                                                                         idRischio)
                     End If
                  ' As with the risk slots, each of the four symptom slots gives its own line with
                  ' the same label.
                  Case TipoCriterioSel.visite_sintomo_1, _
                        TipoCriterioSel.visite_sintomo_2, _
                        TipoCriterioSel.visite_sintomo_3, _
                        TipoCriterioSel.visite_sintomo_4
                     strValore = systemDB.VociLingua(3741, _
                        "Sintomo") & " = " & sel.valore
                  Case TipoCriterioSel.visite_pesoDa
                     strValore = systemDB.VociLingua(3756, _
                        "Peso") & " >= " & sel.valore
                  Case TipoCriterioSel.visite_pesoA
                     strValore = systemDB.VociLingua(3756, _
                        "Peso") & " <= " & sel.valore
                  Case TipoCriterioSel.visite_pressMaxDa
                     strValore = systemDB.VociLingua(3757, _
                        "Pressione sistolica") & " >= " & sel.valore
                  Case TipoCriterioSel.visite_pressMaxA
                     strValore = systemDB.VociLingua(3757, _
                        "Pressione sistolica") & " <= " & sel.valore
                  Case TipoCriterioSel.visite_pressMinDa
                     strValore = systemDB.VociLingua(3758, _
                        "Pressione diastolica") & " >= " & sel.valore
                  Case TipoCriterioSel.visite_pressMinA
                     strValore = systemDB.VociLingua(3758, _
                        "Pressione diastolica") & " <= " & sel.valore
                  Case TipoCriterioSel.visite_insonniaSN
                     strValore = systemDB.VociLingua(3759, _
                        "Insonnia") & " = " & sel.valore
                  Case TipoCriterioSel.visite_fumo
                     Dim valFumo As String = ""
                     ' Smoking is coded by a letter: S, N and E select entries 1, 2 and 3 of the
                     ' Fumo list. Any other value leaves valFumo empty, and the line then has
                     ' nothing after the equals sign.
                     Select Case sel.valore
                        Case "S"
                           valFumo = systemDB.VociLinguaElenco("Fumo", 1)
                        Case "N"
                           valFumo = systemDB.VociLinguaElenco("Fumo", 2)
                        Case "E"
                           valFumo = systemDB.VociLinguaElenco("Fumo", 3)
                     End Select
                     strValore = systemDB.VociLingua(3760, _
                        "Fumo") & " = " & valFumo
                  Case TipoCriterioSel.visite_conclusioni
                     strValore = systemDB.VociLingua(9999, _
                        "Conclusioni") & " = " & sel.valore

                  ' The three dose criteria are thresholds only: each is shown with >= and has no
                  ' upper bound.
                  Case TipoCriterioSel.visite_doseAccEspTot
                     strValore = systemDB.VociLingua(3763, _
                        "Dose accumulata per esposizioni totali") & _
                        " >= " & sel.valore
                  Case TipoCriterioSel.visite_doseAccMani
                     strValore = systemDB.VociLingua(3764, _
                        "Dose accumulata per esposizione a parti del corpo: mani") & _
                        " >= " & sel.valore
                  Case TipoCriterioSel.visite_doseEffImp
                     strValore = systemDB.VociLingua(3765, _
                        "Dose efficace impegnata") & _
                        " >= " & sel.valore

                  ' The 23 exam-state criteria build no text here. They only record which entry of
                  ' recLav.elencoEsami they refer to, with statoEQ_n giving index n - 1, and the
                  ' line is composed after the Select.
                  Case TipoCriterioSel.visite_statoEQ_1
                     idxEsame = 0
                  Case TipoCriterioSel.visite_statoEQ_2
                     idxEsame = 1
                  Case TipoCriterioSel.visite_statoEQ_3
                     idxEsame = 2
                  Case TipoCriterioSel.visite_statoEQ_4
                     idxEsame = 3
                  Case TipoCriterioSel.visite_statoEQ_5
                     idxEsame = 4
                  Case TipoCriterioSel.visite_statoEQ_6
                     idxEsame = 5
                  Case TipoCriterioSel.visite_statoEQ_7
                     idxEsame = 6
                  Case TipoCriterioSel.visite_statoEQ_8
                     idxEsame = 7
                  Case TipoCriterioSel.visite_statoEQ_9
                     idxEsame = 8
                  Case TipoCriterioSel.visite_statoEQ_10
                     idxEsame = 9
                  Case TipoCriterioSel.visite_statoEQ_11
                     idxEsame = 10
                  Case TipoCriterioSel.visite_statoEQ_12
                     idxEsame = 11
                  Case TipoCriterioSel.visite_statoEQ_13
                     idxEsame = 12
                  Case TipoCriterioSel.visite_statoEQ_14
                     idxEsame = 13
                  Case TipoCriterioSel.visite_statoEQ_15
                     idxEsame = 14
                  Case TipoCriterioSel.visite_statoEQ_16
                     idxEsame = 15
                  Case TipoCriterioSel.visite_statoEQ_17
                     idxEsame = 16
                  Case TipoCriterioSel.visite_statoEQ_18
                     idxEsame = 17
                  Case TipoCriterioSel.visite_statoEQ_19
                     idxEsame = 18
                  Case TipoCriterioSel.visite_statoEQ_20
                     idxEsame = 19
                  Case TipoCriterioSel.visite_statoEQ_21
                     idxEsame = 20
                  Case TipoCriterioSel.visite_statoEQ_22
                     idxEsame = 21
                  Case TipoCriterioSel.visite_statoEQ_23
                     idxEsame = 22

                  Case TipoCriterioSel.giudizi_soloUltimoSN
                     strValore = systemDB.VociLingua(9999, _
                                      "[Solo ultimo giudizio]")
                  Case TipoCriterioSel.giudizi_dataDa
                     strValore = systemDB.VociLingua(3740, _
                        "Data") & " >= " & sel.valore
                  Case TipoCriterioSel.giudizi_dataA
                     strValore = systemDB.VociLingua(3740, _
                        "Data") & " <= " & sel.valore
                  Case TipoCriterioSel.giudizi_tipoRischio
                     If IsNumeric(sel.valore) Then
                        Dim idRischio As Integer = 0
                        idRischio = CType(sel.valore, Integer)
                        strValore = systemDB.VociLingua(3744, _
                           "Rischi") & " = " & systemDB.VociLinguaElenco("TipoRischio", _
                                                                         idRischio)
                     End If
                  ' Both judgement criteria hold numeric codes, each translated through its own
                  ' list: TipoGiudizio here and TipoGiudizioRI for the RI judgement below. A
                  ' non-numeric value gives no line.
                  Case TipoCriterioSel.giudizi_giudizioMans
                     If IsNumeric(sel.valore) Then
                        Dim idGiud As Integer = 0
                        idGiud = CType(sel.valore, Integer)
                        strValore = systemDB.VociLingua(3742, _
                           "Giudizio di idoneità alla mansione specifica") & _
                           " = " & systemDB.VociLinguaElenco("TipoGiudizio", idGiud)
                     End If
                  Case TipoCriterioSel.giudizi_giudizioRI
                     If IsNumeric(sel.valore) Then
                        Dim idGiud As Integer = 0
                        idGiud = CType(sel.valore, Integer)
                        strValore = systemDB.VociLingua(3743, _
                           "Giudizio di idoneità all'esposizione alle RI") & _
                           " = " & systemDB.VociLinguaElenco("TipoGiudizioRI", idGiud)
                     End If
                  ' The limitation and condition criteria are free text and are printed as
                  ' entered, with no numeric check.
                  Case TipoCriterioSel.giudizi_consigliMans
                     strValore = systemDB.VociLingua(9999, _
                                               "Idoneità alla mansione specifica: limitazioni/prescrizioni") & _
                                " = " & sel.valore
                  Case TipoCriterioSel.giudizi_consigliRI
                     strValore = systemDB.VociLingua(9999, _
                                               "Idoneità all'esposizione alle RI: condizioni") & _
                                " = " & sel.valore
               End Select
               ' Runs only when a statoEQ case set an index; placing it after the Select lets one
               ' block serve all 23 cases.
               If idxEsame <> -99 Then
                  ' The value is an outcome code; a non-numeric value skips the block and no line
                  ' is written.
                  If IsNumeric(sel.valore) Then
                     Dim valore As Integer = 0
                     valore = CType(sel.valore, Integer)
                     ' An entry whose tipo is "E" is labelled as an exam, and any other tipo as a
                     ' questionnaire.
                     If recLav.elencoEsami(idxEsame).tipo = "E" Then
                        strValore = systemDB.VociLingua(3766, "Esame")
                     Else
                        strValore = systemDB.VociLingua(3767, "Questionario")
                     End If
                     ' The line reads label, exam name, then outcome text from the EsitoEsame
                     ' list. With tipo "E", nome X and value 2, it becomes the Esame label, " X =
                     ' ", and entry 2 of EsitoEsame.
                     strValore &= _
                              " " & _
                              recLav.elencoEsami(idxEsame).nome & _
                              " = " & _
                              systemDB.VociLinguaElenco("EsitoEsame", valore)
                  End If
               End If
            End If
            ' Criterion lines are separated by a single CrLf, against the empty line written
            ' before each later heading, so a line that follows a heading sits directly below it.
            If strValore <> "" Then
               If risultato <> "" Then risultato &= ControlChars.CrLf
               risultato &= strValore
            End If
         Next

         ' Reached only when every criterion was processed; the text is returned as built, with no
         ' trailing separator.
         Return risultato

      Catch ex As Exception
         ' Any failure, such as an out-of-range heading index, an exam index beyond elencoEsami or
         ' an overflowing numeric value, is reported through ExceptionMessage. The caller then
         ' receives an empty string, never a partial summary.
         ExceptionMessage(ex)
         Return ""
      End Try

   End Function
#End Region


End Class
