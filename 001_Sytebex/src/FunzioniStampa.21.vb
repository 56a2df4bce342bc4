' Builds the row lists for the printed "cartella sanitaria e di rischio" (the health and risk
' record). It appends formatted lines to the elencoRighe list of a Record_Stampa_Tes.
' riempiTab_CartellaNEW_Righe_A produces the cover: title, subtitle, the name of the company the
' record is addressed to, and a wrapped compliance statement. riempiTab_CartellaNEW_Righe_B
' produces the data page: the worker's personal details, their doctor, the employer and production
' unit, the employment details, a signature block and the date the record was opened. Both
' functions take numRiga ByRef and increment it once per row, so a caller that runs them in
' sequence gets one continuous numbering; they return 1 on success and -1 after an exception.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Sytebex.FunzioniGenerali
Imports Sytebex.FunzioniArea
Imports Sytebex.FunzioniLavoratore
Imports Sytebex.FunzioniVisita
Imports Sytebex.FunzioniPatologia
Imports GestioneDB.DB.Connection
Imports Sytebex.GestioneMail


Partial Module FunzioniStampa


#Region "Tabelle varie"

    ''' <summary>
    ''' Lays out the cover page as fixed-position rows in group numGruppo. The blank rows act as
    ''' vertical spacing, so the text lands at set heights: 10 blanks, title, subtitle, 10 blanks,
    ''' the "addressed to" line, then 18 blanks. That makes 41 fixed rows, followed by however many
    ''' lines the compliance sentence wraps into.
    ''' </summary>
    Private Function riempiTab_CartellaNEW_Righe_A(ByRef actStampa As Record_Stampa_Tes, _
                                                    ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceLav As Integer) As Integer

        Dim recStampa As New Record_Stampa_Det

        Dim DittaOld As String = ""
        Dim frase As String = ""
        Dim frase1 As String = ""

        Dim i As Integer
        Dim num As Integer


        Try
            ' The company name is read from slot 6 of the header's docKey, not from the database,
            ' so the header must already be filled when this runs.
            DittaOld = actStampa.docKey(6)


            For i = 1 To 10
                ' Every row follows the same four steps: Reset(True) clears all fields so nothing
                ' from the previous row carries over, then the group is set, numRiga is advanced,
                ' and the row is added. Leaving out the Reset would reprint old column values on
                ' blank spacer rows.
                recStampa.Reset(True)
                recStampa.gruppo = numGruppo
                numRiga += 1
                recStampa.riga = numRiga
                actStampa.elencoRighe.Add(recStampa)
            Next

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga

            ' Each ore index is a column slot on the print layout. Here slots 28 and 29 hold the
            ' title and subtitle, which are cut to 100 characters.
            recStampa.ore(28) = Left(systemDB.get_VociLingua(5333, "CARTELLA SANITARIA E DI RISCHIO"), 100)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            recStampa.riga = numRiga

            recStampa.ore(29) = Left(systemDB.get_VociLingua(5335, "(D.Lgs. 81/2008 e s.m.i.)"), 100)

            actStampa.elencoRighe.Add(recStampa)


            For i = 1 To 10
                recStampa.Reset(True)
                recStampa.gruppo = numGruppo
                numRiga += 1
                recStampa.riga = numRiga
                actStampa.elencoRighe.Add(recStampa)
            Next

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            recStampa.riga = numRiga
            ' The label goes in slot 11 and the company name from docKey(6) in slot 3, both on the
            ' same row.
            recStampa.ore(11) = Left(systemDB.get_VociLingua(5339, "INTESTATA A:"), 100)
            recStampa.ore(3) = Left(DittaOld, 100)
            actStampa.elencoRighe.Add(recStampa)

            For num = 1 To 18
                ' Per fare posto all'intestazione
                recStampa.Reset(True)
                recStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                recStampa.riga = numRiga
                actStampa.elencoRighe.Add(recStampa)
            Next

            ' da spezzare in piu righe
            ' Il presente documento costituisce stampa conforme della cartella sanitaria e di rischio informatizzata
            ' ai sensi dell'art.25 comma 1 lettera c) del D.Lgs 81/2008 e del D.Lgs 241/2000 nel
            ' rispetto delle norme ivi previste per l'informatizzazione (art.2) della documentazione sanitaria

            frase = systemDB.get_VociLingua(5336, "Il presente documento costituisce stampa conforme della cartella sanitaria e di rischio")
            ' Three localized fragments are joined with single spaces into one sentence, so that
            ' wrapping happens on the full text rather than at the fragment boundaries.
            frase = frase & " " & systemDB.get_VociLingua(5337, "informatizzata ai sensi dell'art. 25 comma 1 lettera c del D.Lgs 81/2008 e del D.Lgs 241/2000 nel")
            frase = frase & " " & systemDB.get_VociLingua(5338, "rispetto delle norme ivi previste per l'informatizzazione della documentazione sanitaria")

            ' On each pass DividiRighe fills frase1 with at most 145 characters for one printed
            ' row. The loop stops only when frase becomes empty, so it relies on DividiRighe
            ' removing from frase the text it hands back. An empty joined sentence adds no rows.
            Do While frase <> ""
                DividiRighe(frase, frase1, 145)

                recStampa.Reset(True)
                recStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                recStampa.riga = numRiga
                ' The Left(…, 145) matches the width passed to DividiRighe, so a wrapped line is
                ' never cut a second time.
                recStampa.ore(1) = Left(frase1, 145)
                actStampa.elencoRighe.Add(recStampa)

            Loop

            riempiTab_CartellaNEW_Righe_A = 1


        Catch ex As Exception
            ' Rows appended before the failure stay in elencoRighe, and numRiga stays advanced;
            ' the -1 only tells the caller that the page is incomplete.
            ExceptionMessage(ex)
            riempiTab_CartellaNEW_Righe_A = -1

        End Try
    End Function

    ''' <summary>
    ''' Fills the data page for worker codiceLav. First it resolves three records through
    ''' archivioDB.GetAttributo lookups, then it writes label/value rows: the label usually goes in
    ''' slot 6 and the value in slot 23, cut to 135 characters.
    ''' </summary>
    Private Function riempiTab_CartellaNEW_Righe_B(ByRef actStampa As Record_Stampa_Tes, _
                                                    ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceLav As Integer) As Integer


        Dim recStampa As New Record_Stampa_Det
        Dim lav As New Record_Lav_Anagrafica
        Dim chiave As Integer
        Dim ditta As New Record_Ditte
        Dim lavorazione As New Record_Ditte
        Dim UniProd(2) As String
        Dim i As Integer
        Dim anamLav As New Record_Lav_AnamLav
        Dim indirizzo As String
        Dim app As String
        Dim maxValue As String

        ' CARTELLA NEW

        maxValue = ""
        app = ""
        indirizzo = ""

        ' chiave is reused for each lookup in turn. It only holds a meaningful key right after a
        ' numeric GetAttributo result.
        chiave = 0

        Try
            ' si riferisce a lavoratore richiesto stessa cosa per dato attuale
            maxValue = archivioDB.GetAttributo("L_maxAnagr", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            If IsNumeric(maxValue) Then
                chiave = CInt(maxValue)
                lav = archivioDB.Table_LavAnagrafica_Get(chiave, False)
            Else
                lav.Reset(False)
            End If

            ' Lavorazione svolta
            maxValue = archivioDB.GetAttributo("L_maxLav", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            If IsNumeric(maxValue) Then
                chiave = CInt(maxValue)
                anamLav = archivioDB.Table_LavAnamLav_Get(chiave, False)
            Else
                anamLav.Reset(False)
            End If

            ' Unita produttivva
            For i = 0 To 2
                ' Starting the three address lines as empty strings keeps the address rows blank
                ' when there is no linked company.
                UniProd(i) = ""
            Next
            If anamLav.codDitta > 0 Then

                ' Attivita' svolta
                ditta = archivioDB.Table_Ditte_Get(anamLav.codDitta, False)

                ' ditta is the company linked directly to the work history, while lavorazione is
                ' the record found through D_codAntenatoDitta. Employer name, business name, unit
                ' description and address are all taken from lavorazione.
                maxValue = archivioDB.GetAttributo("D_codAntenatoDitta", anamLav.codDitta, #1/1/1900#, #1/1/1900#, "", 0)

                If IsNumeric(maxValue) Then
                    chiave = CInt(maxValue)
                    lavorazione = archivioDB.Table_Ditte_Get(chiave, False)
                Else
                    lavorazione.Reset(False)
                End If

                ' The local-unit (ul_) address is used when it is present; otherwise the
                ' registered-office (s_) address is used. For example, s_cap "20100", s_comune
                ' "Milano" and s_provincia "MI" give the second line "20100 Milano (MI)".
                If lavorazione.ul_indirizzo <> "" Then
                    UniProd(0) = lavorazione.ul_indirizzo
                    UniProd(1) = lavorazione.ul_cap & " " & lavorazione.ul_comune & " (" & lavorazione.ul_provincia & ")"
                    UniProd(2) = systemDB.get_VociLingua(5371, "tel.") & " " & lavorazione.ul_telefono
                Else
                    UniProd(0) = lavorazione.s_indirizzo
                    UniProd(1) = lavorazione.s_cap & " " & lavorazione.s_comune & " (" & lavorazione.s_provincia & ")"
                    UniProd(2) = systemDB.get_VociLingua(5371, "tel.") & " " & lavorazione.s_telefono
                End If
            Else
                ' When there is no linked company, both company records are reset, and the rows
                ' below fall back to anamLav.descrDitta and anamLav.sede.
                ditta.Reset(False)
                lavorazione.Reset(False)
            End If


            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga

            '*********************
            '         TITOLO
            '*********************

            recStampa.ore(28) = Left(systemDB.get_VociLingua(5333, "CARTELLA SANITARIA E DI RISCHIO"), 100)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga


            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga

            recStampa.ore(6) = Left(systemDB.get_VociLingua(4267, "Lavoratore"), 135)
            recStampa.ore(11) = Left(lav.nome, 135)

            ' Sex is printed on the same row as the worker's name, label in slot 8 and value in
            ' slot 13.
            recStampa.ore(8) = Left(systemDB.get_VociLingua(4006, "Sesso:"), 135)
            recStampa.ore(13) = Left(lav.sesso, 135)

            actStampa.elencoRighe.Add(recStampa)


            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga

            recStampa.ore(6) = Left(systemDB.get_VociLingua(4268, "Luogo e Data di nascita"), 135)
            recStampa.ore(23) = Left(lav.n_comune & " (" & lav.n_prov & ")", 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            ' Place and date of birth take two rows. The date row has no label, so it reads as a
            ' continuation of the row above.
            recStampa.ore(23) = Left(lav.n_data.ToShortDateString, 135)

            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(5660, "Nazionalità"), 135)
            recStampa.ore(23) = Left(lav.nazionalita, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(4270, "Codice Fiscale"), 135)
            recStampa.ore(23) = Left(lav.cf, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(4269, "Domicilio"), 135)
            recStampa.ore(23) = Left(lav.res_indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(23) = Left(lav.res_cap & " " & lav.res_comune & " (" & lav.res_provincia & ")", 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            ' The phone row stays blank when there is no number, so a bare "tel." label is never
            ' printed on its own. The doctor's phone below follows the same rule.
            If lav.res_telefono <> "" Then
                indirizzo = systemDB.get_VociLingua(5371, "tel.") & " " & lav.res_telefono
            Else
                indirizzo = ""
            End If
            recStampa.ore(23) = Left(indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            ' ******************************* medico di base *****************************
            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(4271, "Medico curante dott."), 135)
            recStampa.ore(23) = Left(lav.med_nome, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(23) = Left(lav.med_indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            If lav.med_telefono <> "" Then
                indirizzo = systemDB.get_VociLingua(5371, "tel.") & " " & lav.med_telefono
            Else
                indirizzo = ""
            End If
            recStampa.ore(23) = Left(indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            actStampa.elencoRighe.Add(recStampa)

            ' *************************** Datore di lavoro/Ditta   ************************
            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(4273, "Datore di lavoro"), 135)
            ' Without a linked company the employer row is left empty, because anamLav has no
            ' employer-name field to fall back on here.
            If anamLav.codDitta = 0 Then
                indirizzo = ""
            Else
                indirizzo = lavorazione.datoreLav_nome
            End If
            recStampa.ore(23) = Left(indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(5385, "Azienda"), 135)
            If anamLav.codDitta = 0 Then
                indirizzo = anamLav.descrDitta
            Else
                indirizzo = lavorazione.ragSoc
            End If

            recStampa.ore(23) = Left(indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(5661, "Unità produttiva sede di lavoro"), 135)
            ' The unit description falls back to the company's business name when ul_descrizione
            ' is empty.
            If anamLav.codDitta = 0 Then
                indirizzo = anamLav.sede
            Else
                If lavorazione.ul_descrizione <> "" Then
                    indirizzo = lavorazione.ul_descrizione
                Else
                    indirizzo = lavorazione.ragSoc
                End If
            End If
            recStampa.ore(23) = Left(indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(5662, "Indirizzo Unità produttiva"), 135)
            ' The three UniProd lines were prepared before any row was written. They hold values
            ' only when a company was linked.
            recStampa.ore(23) = Left(UniProd(0), 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(23) = Left(UniProd(1), 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga

            recStampa.ore(23) = Left(UniProd(2), 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga

            recStampa.ore(6) = Left(systemDB.get_VociLingua(5663, "Attività svolta"), 135)
            If anamLav.codDitta = 0 Then
                indirizzo = ""
            Else
                ' The activity of the directly linked company takes precedence over the activity
                ' of the record found through D_codAntenatoDitta.
                If ditta.lavorazione <> "" Then
                    indirizzo = ditta.lavorazione
                Else
                    indirizzo = lavorazione.lavorazione
                End If
            End If

            recStampa.ore(23) = Left(indirizzo, 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(4274, "Data di assunzione"), 135)
            ' 1/1/1900 is the "no date" value, so in that case the hiring date row keeps its label
            ' and leaves the value slot empty.
            If lav.dataAssunzione <> #1/1/1900# Then
                recStampa.ore(23) = Left(lav.dataAssunzione.ToShortDateString, 135)
            End If
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(9999, "Rapporto di lavoro"), 135)
            ' The contract type is printed as the localized list entry for anamLav.codContratto,
            ' not as the raw code.
            recStampa.ore(23) = Left(systemDB.get_VociLinguaElenco("Contratto", anamLav.codContratto), 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(9999, "Sede"), 135)
            recStampa.ore(23) = Left(anamLav.sede, 135)
            actStampa.elencoRighe.Add(recStampa)

            ' Two spacer rows, then the signature block: the heading in slot 5, a blank row, a
            ' dotted line for the signature, and three more spacers.
            For i = 1 To 2
                recStampa.Reset(True)
                recStampa.gruppo = numGruppo
                numRiga += 1
                recStampa.riga = numRiga
                actStampa.elencoRighe.Add(recStampa)
            Next

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(5) = Left(systemDB.get_VociLingua(5340, "Il medico competente"), 135)
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            actStampa.elencoRighe.Add(recStampa)

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(5) = "......................................................."
            actStampa.elencoRighe.Add(recStampa)

            For i = 1 To 3
                recStampa.Reset(True)
                recStampa.gruppo = numGruppo
                numRiga += 1
                recStampa.riga = numRiga
                actStampa.elencoRighe.Add(recStampa)
            Next

            recStampa.Reset(True)
            recStampa.gruppo = numGruppo
            numRiga += 1
            recStampa.riga = numRiga
            recStampa.ore(6) = Left(systemDB.get_VociLingua(5386, "Data istituzione"), 135)

            ' The first-visit date is looked up with DataMinimaVisite81() as the second date
            ' bound, and the string returned is placed in slot 11 as it is. The row follows the
            ' signature block, so it is always the last row this function adds.
            indirizzo = archivioDB.GetAttributo("L_dataPrimaVisita", codiceLav, #1/1/1900#, DataMinimaVisite81(), "", 0)
            recStampa.ore(11) = indirizzo
            actStampa.elencoRighe.Add(recStampa)

            riempiTab_CartellaNEW_Righe_B = 1

        Catch ex As Exception
            ' As in the cover function, the rows already added remain in the list when an
            ' exception ends the page early.
            ExceptionMessage(ex)
            riempiTab_CartellaNEW_Righe_B = -1

        End Try
    End Function

#End Region

End Module
