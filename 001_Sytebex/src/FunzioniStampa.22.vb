' Builds print-detail rows for two health printouts: the conservation and delivery sections of a
' health and risk record, and a worker's care diary. Both functions fill rows the same way: they
' reset one Record_Stampa_Det variable, set its group, row number and text slots (ore), and append
' it to actStampa.elencoRighe. Labels come from systemDB.get_VociLingua with a built-in fallback
' text, and long passages are cut into pieces by DividiRighe. The record function continues group
' and row numbers passed in by reference, while the diary function numbers its rows from 1 within
' group 0. Each returns 1 on success, or -1 after passing the exception to ExceptionMessage.
Imports Sytebex.FunzioniGen

Partial Module FunzioniStampa

    ''' <summary>
    ''' Appends two groups of rows. The first covers the company-cessation and copy-release
    ''' statement, with its options, delivery note and signatures. The second covers the doctor's
    ''' cessation statement. numRiga and numGruppo are ByRef, so the caller carries on from where
    ''' this leaves off. For example, with numGruppo = 3 on entry, the first section goes in group
    ''' 3, the second in group 4, and the caller sees 4.
    ''' </summary>
    Private Function riempiTab_CartellaNEW_Righe_C(
        ByRef actStampa As Record_Stampa_Tes,
        ByRef numRiga As Integer,
        ByRef numGruppo As Integer,
        codiceLav As Integer) As Integer

        Dim rec As New Record_Stampa_Det
        Dim date1 As String
        Dim stringa As String
        Dim stringa2 As String = ""
        Dim stringaBase As String = ""
        Dim stringaArrivo As String
        Dim i As Integer
        Dim k As Integer

        Try
            stringa = ""
            For i = 1 To 200
                stringa = stringa & "_"
            Next
            stringaArrivo = ""
            ' A run of 50 dots is the blank to be filled in by hand. It is appended after date,
            ' count, name and signature labels throughout both sections.
            For i = 1 To 50
                stringaArrivo = stringaArrivo & "."
            Next

            ' docKey(6) is printed after the delivery sentence further down.
            date1 = actStampa.docKey(6)
            ' Every row follows the same steps: reset the shared record, set the group and the
            ' next row number, fill zero or more slots, then append. Rows with no slot filled
            ' carry no text and act as spacers.
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            ' Slot 28 holds the section heading. Like the other fixed labels, it is cut to 200
            ' characters.
            rec.ore(28) = Left(systemDB.get_VociLingua(5351, "CONSERVAZIONE DELLA CARTELLA SANITARIA E DI RISCHIO"), 200)      '5351 = "CONSERVAZIONE DELLA CARTELLA SANITARIA E DI RISCHIO"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            ' The two phrases are joined with a slash to form the subheading placed in slot 0.
            stringaBase = systemDB.get_VociLingua(5352, "Cessazione dell'attività dell'azienda/Risoluzione del rapporto di lavoro") & "/" &        '5352 = "Cessazione dell'attività dell'azienda/Risoluzione del rapporto di lavoro"
                          systemDB.get_VociLingua(5733, "Rilascio copia su richiesta del lavoratore")          '5733 = "Rilascio copia su richiesta del lavoratore"
            rec.ore(0) = Left(stringaBase, 200)
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            stringaBase = systemDB.get_VociLingua(5353, "La presente cartella sanitaria e di rischio viene inviata all'INAIL (Ex ISPESL)") & " " &     '5353 = "La presente cartella sanitaria e di rischio viene inviata all'INAIL (Ex ISPESL)"
                          systemDB.get_VociLingua(5354, "se previsto per:")             '5354 = "se previsto per:"
            ' The loop ends only once DividiRighe has emptied stringaBase. Each pass takes one
            ' piece, with 145 as the width, and writes it to slot 1 of its own row, so the row
            ' count depends on the length of the translated text.
            Do While stringaBase <> ""
                Call DividiRighe(stringaBase, stringa2, 145)
                rec.Reset(True)
                rec.gruppo = numGruppo
                numRiga = numRiga + 1
                rec.riga = numRiga
                rec.ore(1) = Left(stringa2, 145)
                actStampa.elencoRighe.Add(rec)
            Loop

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            ' Slot 26 gets a dot as the option marker, and the option text goes in slot 27. The
            ' three options below share this layout, and the first two end with a dotted gap for
            ' the date.
            rec.ore(26) = "."
            rec.ore(27) = Left(systemDB.get_VociLingua(4322, "Cessazione dell'attività di impresa, avvenuta il") & stringaArrivo, 200)      '4322 = "Cessazione dell'attività di impresa, avvenuta il"     'nb: - ultimo allegato ed eventuale altra cartella sanitaria e di rischio da aggiungere manualmente -
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(26) = "."
            rec.ore(27) = Left(systemDB.get_VociLingua(4324, "Risoluzione del rapporto di lavoro, avvenuta il") & stringaArrivo, 200)      '4324 = "Risoluzione del rapporto di lavoro, avvenuta il"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(26) = "."
            rec.ore(27) = Left(systemDB.get_VociLingua(5733, "Rilascio copia su richiesta del lavoratore"), 200)      '5733 = "Rilascio copia su richiesta del lavoratore"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            ' The delivery sentence ends with docKey(6) after a space and is wrapped the same way
            ' as the earlier paragraph.
            stringaBase = systemDB.get_VociLingua(5356, "La cartella sanitaria viene consegnata al lavoratore") & " " & date1   '5356 = "La cartella sanitaria viene consegnata al lavoratore"
            Do While stringaBase <> ""
                Call DividiRighe(stringaBase, stringa2, 145)
                rec.Reset(True)
                rec.gruppo = numGruppo
                numRiga = numRiga + 1
                rec.riga = numRiga
                rec.ore(1) = Left(stringa2, 145)
                actStampa.elencoRighe.Add(rec)
            Loop

            ' The dotted gap sits between the two phrases and leaves room for the number of
            ' attachments.
            stringaBase = systemDB.get_VociLingua(5357, "completa di n.") & stringaArrivo &   '5357 = "completa di n."
                          systemDB.get_VociLingua(5358, "allegati ai sensi dell'art. 25, comma 1, lett. e) del D.Lgs. 81/2008")                     '5358 = "allegati ai sensi dell'art. 25, comma 1, lett. e) del D.Lgs. 81/2008"
            Do While stringaBase <> ""
                Call DividiRighe(stringaBase, stringa2, 145)
                rec.Reset(True)
                rec.gruppo = numGruppo
                numRiga = numRiga + 1
                rec.riga = numRiga
                rec.ore(1) = Left(stringa2, 145)
                actStampa.elencoRighe.Add(rec)
            Loop

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            stringaBase = systemDB.get_VociLingua(5359, "Il lavoratore è stato informato riguardo la necessità di conservazione della cartella sanitaria") & " " &     '5359 = "Il lavoratore è stato informato riguardo la necessità di conservazione della cartella sanitaria"
                          systemDB.get_VociLingua(5360, "e dell'opportunità di sottoporsi ad accertamenti sanitari anche dopo la cessazione") & " " &     '5360 = "e dell'opportunità di sottoporsi ad accertamenti sanitari anche dopo la cessazione"
                          systemDB.get_VociLingua(5361, "dell'attività lavorativa ai sensi dell'art. 25 del D.Lgs. 81/2008")             '5361 = "dell'attività lavorativa ai sensi dell'art. 25 del D.Lgs. 81/2008"
            Do While stringaBase <> ""
                Call DividiRighe(stringaBase, stringa2, 145)
                rec.Reset(True)
                rec.gruppo = numGruppo
                numRiga = numRiga + 1
                rec.riga = numRiga
                rec.ore(1) = Left(stringa2, 145)
                actStampa.elencoRighe.Add(rec)
            Loop

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            ' Signature area: date label, spacer, dotted line in slot 10, then two spacers before
            ' the signer labels.
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(10) = Left(systemDB.get_VociLingua(4278, "Data"), 200)      '4278 = "Data"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(10) = Left(stringaArrivo, 200)
            actStampa.elencoRighe.Add(rec)
            For k = 1 To 2
                rec.Reset(True)
                rec.gruppo = numGruppo
                numRiga = numRiga + 1
                rec.riga = numRiga
                actStampa.elencoRighe.Add(rec)
            Next
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(10) = Left(systemDB.get_VociLingua(5340, "Il medico competente"), 200)      '5340 = "Il medico competente"
            ' When the system parameter is "N", the worker's label goes in slot 5 alongside the
            ' doctor's label in slot 10. Any other value leaves slot 5 empty, so only the doctor
            ' has a signature place.
            If systemDB(DbSistema.ParamType.SysBloccaCartSanFirmaLav) = "N" Then rec.ore(5) = Left(systemDB.get_VociLingua(5362, "Il lavoratore"), 200)  '5362 = "Il lavoratore"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(10) = Left(stringaArrivo, 200)
            ' The same parameter check adds the worker's dotted line under the worker label,
            ' keeping the label and its line together.
            If systemDB(DbSistema.ParamType.SysBloccaCartSanFirmaLav) = "N" Then rec.ore(5) = Left(stringaArrivo, 200)
            actStampa.elencoRighe.Add(rec)

            ' The second section starts a new group, and the incremented value reaches the caller
            ' through the ByRef parameter.
            numGruppo = numGruppo + 1

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(28) = Left(systemDB.get_VociLingua(5351, "CONSERVAZIONE DELLA CARTELLA SANITARIA E DI RISCHIO"), 200)      '5351 = "CONSERVAZIONE DELLA CARTELLA SANITARIA E DI RISCHIO"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(0) = Left(systemDB.get_VociLingua(5363, "Cessazione dell'incarico del medico"), 200)      '5363 = "Cessazione dell'incarico del medico"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            ' The three dotted gaps follow the cessation date, the attachment count and the
            ' employer's representative.
            stringaBase = systemDB.get_VociLingua(5365, "Per cessazione dell'incarico, avvenuta il") & stringaArrivo &   '5365 = "Per cessazione dell'incarico, avvenuta il"
                          systemDB.get_VociLingua(5366, "la presente Cartella sanitaria e di rischi, completa di") & stringaArrivo &   '5366 = "la presente Cartella sanitaria e di rischi, completa di"
                          systemDB.get_VociLingua(5367, "allegati, viene consegnata al datore di lavoro nella persona di") & stringaArrivo       '5367 = "allegati, viene consegnata al datore di lavoro nella persona di"
            Do While stringaBase <> ""
                Call DividiRighe(stringaBase, stringa2, 145)
                rec.Reset(True)
                rec.gruppo = numGruppo
                numRiga = numRiga + 1
                rec.riga = numRiga
                rec.ore(1) = Left(stringa2, 145)
                actStampa.elencoRighe.Add(rec)
            Loop

            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(10) = Left(systemDB.get_VociLingua(4278, "Data"), 200)      '4278 = "Data"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(10) = Left(stringaArrivo, 200)
            actStampa.elencoRighe.Add(rec)
            For k = 1 To 2
                rec.Reset(True)
                rec.gruppo = numGruppo
                numRiga = numRiga + 1
                rec.riga = numRiga
                actStampa.elencoRighe.Add(rec)
            Next
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            ' In this section the doctor's label and line use slot 5 instead of slot 10, and there
            ' is no worker signature.
            rec.ore(5) = Left(systemDB.get_VociLingua(5340, "Il medico competente"), 200)       '5340 = "Il medico competente"
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)
            rec.Reset(True)
            rec.gruppo = numGruppo
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(5) = Left(stringaArrivo, 200)
            actStampa.elencoRighe.Add(rec)

            ' Rows appended before an exception stay in elencoRighe, so a -1 return can come with
            ' a partly filled list.
            riempiTab_CartellaNEW_Righe_C = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_CartellaNEW_Righe_C = -1
        End Try
    End Function

    ''' <summary>
    ''' Fills a whole diary printout: header texts, title, worker name and birth date, then one
    ''' block of rows per diary record. Unlike the record sections, it numbers rows locally from 1
    ''' and puts every row in group 0.
    ''' </summary>
    Private Function riempiTab_DiarioAssist(
        ByRef actStampa As Record_Stampa_Tes,
        codiceLav As Integer) As Integer

        Dim rec As New Record_Stampa_Det
        Dim tabIntestazione() As String
        Dim gruppoAps As Integer = 0
        Dim numRiga As Integer = 0
        Dim numRecord As Integer = 0
        Dim testo As String = ""
        Dim testoPart As String = ""
        Dim date1 As String = ""
        Dim elencoCodici As New List(Of Integer)

        Try
            ' The three header lines from GetIntestazione go into testo(20) to testo(22), at most
            ' 100 characters each. If the array has fewer than three entries, the indexing throws
            ' and the function returns -1.
            tabIntestazione = GetIntestazione(TipoStampa.lav_diario)
            actStampa.testo(20) = Left(tabIntestazione(0), 100)
            actStampa.testo(21) = Left(tabIntestazione(1), 100)
            actStampa.testo(22) = Left(tabIntestazione(2), 100)
            ' testo(11) is set to "X" only when the date-lock parameter is exactly "S". Otherwise
            ' it is left as the caller set it.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then actStampa.testo(11) = "X"

            ' The product prefix and the translated label are cut to 50 characters together, so a
            ' long translation loses its end.
            actStampa.titolo = Left("Soltevik 2000 NE - " &
                                    systemDB.get_VociLingua(9999, "Diario assistenziale"),       '9999 = "Diario assistenziale"
                                    50)

            rec.Reset(True)
            rec.gruppo = gruppoAps
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(6) = Left(systemDB.get_VociLingua(4003, "Lavoratore:"),      '4003 = "Lavoratore:"
                                    100)
            ' docKey(6) is printed in slot 23, beside the worker label in slot 6.
            rec.ore(23) = Left(actStampa.docKey(6), 100)
            actStampa.elencoRighe.Add(rec)

            rec.Reset(True)
            rec.gruppo = gruppoAps
            numRiga = numRiga + 1
            rec.riga = numRiga
            rec.ore(6) = Left(systemDB.get_VociLingua(9999, "Data nascita:"),      '9999 = "Data nascita:"
                                    100)
            ' dataNascita
            date1 = archivioDB.GetAttributo("L_nascita", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            ' Non-date text prints as an empty field. A date prints as a short date without its
            ' time.
            If IsDate(date1) Then
                date1 = CDate(date1).ToShortDateString
            Else
                date1 = ""
            End If

            rec.ore(23) = Left(date1, 100)
            actStampa.elencoRighe.Add(rec)

            rec.Reset(True)
            rec.gruppo = gruppoAps
            numRiga = numRiga + 1
            rec.riga = numRiga
            actStampa.elencoRighe.Add(rec)

            ' Ciclo sui diari di quel lavoratore
            ' --------------------------------------------
            ' diariAssist % lavoratore
            elencoCodici = archivioDB.GetElencoCodici("ElencoRec_lav_diarioAssist_cronologico",
                                                      codiceLav, #1/1/1900#, #1/1/1900#, "", False)
            ' Records are handled in the order GetElencoCodici returns their codes. Each record is
            ' loaded by its code and produces a heading row, any continuation rows, and a spacer.
            For Each numRecord In elencoCodici
                Dim rec_record As New Record_Lav_DiarioAssist
                Dim ris As Boolean = True

                rec_record = archivioDB.Table_LavDiarioAssist_Get(numRecord, True)
                If ris Then
                    testo = rec_record.testo
                    ' This first DividiRighe call takes the opening piece of the note for the
                    ' heading row and leaves the rest in testo for the loop below.
                    Call DividiRighe(testo, testoPart, 100)

                    rec.Reset(True)
                    rec.gruppo = gruppoAps
                    numRiga = numRiga + 1
                    rec.riga = numRiga
                    ' When the author equals "@@@@@", the author is left out and slot 6 shows only
                    ' the date.
                    If rec_record.autore <> "@@@@@" Then
                        ' The date is a short date, as with the birth date.
                        rec.ore(6) = Left(rec_record.data.ToShortDateString & " - " & rec_record.autore, 100)
                    Else
                        rec.ore(6) = Left(rec_record.data.ToShortDateString, 100)
                    End If
                    ' Slot 23 is the text column next to the date and author in slot 6.
                    rec.ore(23) = Left(testoPart, 200)
                    actStampa.elencoRighe.Add(rec)
                    ' Continuation rows fill only slot 23. If each piece holds up to 100
                    ' characters, a 250-character note gives the heading row plus two continuation
                    ' rows. A note that fits in one piece gives no continuation rows.
                    Do While testo <> ""
                        Call DividiRighe(testo, testoPart, 100)
                        rec.Reset(True)
                        rec.gruppo = gruppoAps
                        numRiga = numRiga + 1
                        rec.riga = numRiga
                        rec.ore(23) = Left(testoPart, 200)
                        actStampa.elencoRighe.Add(rec)
                    Loop

                    ' A blank row separates one diary entry from the next.
                    rec.Reset(True)
                    rec.gruppo = gruppoAps
                    numRiga = numRiga + 1
                    rec.riga = numRiga
                    actStampa.elencoRighe.Add(rec)
                End If
            Next

            ' Reached only when every record has been added. An exception partway through returns
            ' -1 and keeps the rows added so far.
            riempiTab_DiarioAssist = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_DiarioAssist = -1
        End Try
    End Function

End Module
