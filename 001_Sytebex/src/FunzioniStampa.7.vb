' Builds the rows of the annual health-surveillance report for one company into a print record.
' riempiTab_Relazione fills the record's header texts and title and loads the company's worker and
' role codes, plus the services when a chapter needs them. It then calls one chapter builder for
' each flag set in elencoCap, going through indices 0 to 8 in ascending order. The builders
' defined here produce the cover page, the introduction, and the company data with the risk
' profile of each role. Every builder appends rows to actStampa.elencoRighe and shares the row
' counter numRiga and the group number numGruppo by reference, so row numbers run on across
' chapters. Each returns 1 on success or -1 after reporting a caught exception, and the caller
' stops at the first negative result.
Partial Module FunzioniStampa
#Region "Relazione"
    ''' <summary>
    ''' elencoCap is read at indices 0 to 8, so it needs at least nine elements. A True flag at
    ''' index n emits chapter n+1 through riempiTab_Relazione_cap_0(n+1). The result is 1 when every
    ''' selected chapter succeeds, the first negative code a chapter returns, or -1 when this method
    ''' itself catches an exception.
    ''' </summary>
    Private Function riempiTab_Relazione(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes, ByVal codiceDitta As Integer, ByVal dataInizio As DateTime, dataFine As DateTime, elencoCap As Boolean()) As Integer
        Dim elencoParagrafi As String()
        Dim intestazione As String()
        Dim exitCode As Integer = 0
        Dim numRiga As Integer = 0
        Dim numGruppo As Integer = 0
        ' Starting at -1 makes the first ReDim Preserve below create index 0. elencoParagrafi
        ' stays unallocated until some chapter is selected. It is read only by chapter 9, which
        ' runs after its own title has been added.
        Dim numParagrafi As Integer = -1
        Dim numValore As Integer
        Dim elencoCodiciLavoratori As New List(Of Integer)
        Dim elencoCodiciMansioni As New List(Of Integer)
        Dim elencoPrestazioni As New List(Of FunzioniLoc.Record_Prestazione)

        Try
            ' GetIntestazione must return at least three strings. Each is cut to 100 characters
            ' and stored in testo slots 20 to 22 of the print record.
            intestazione = GetIntestazione(FunzioniStampa.TipoStampa.ditta_relazione)
            actStampa.testo(20) = Left(intestazione(0), 100)
            actStampa.testo(21) = Left(intestazione(1), 100)
            actStampa.testo(22) = Left(intestazione(2), 100)

            ' When this system parameter equals "S", slot 11 of the record is marked "X".
            ' Otherwise the slot keeps whatever value it already had.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If
            ' The limit applies after the localized word is appended, so a long translation is cut
            ' to fit the 50-character title.
            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.VociLingua(4408, "Relazione"), 50)

            ' Worker codes are loaded once and shared by chapters 5, 6 and 7 and by the services
            ' query below. Role codes are shared by chapters 3 and 5.
            elencoCodiciLavoratori = archivioDB.GetElencoCodici("ElencoLavoratoriDittaConVisite", codiceDitta, dataFine, dataInizio, "", True)
            elencoCodiciMansioni = archivioDB.GetElencoCodici("ElencoMansioniDitta", codiceDitta, #1/1/1900#, #1/1/1900#, "", False)
            ' Services are fetched only when chapter 4 or 5 (index 3 or 4) is selected, because
            ' only those two builders receive the list. Otherwise the empty list is passed along.
            If elencoCap(3) Or elencoCap(4) Then
                elencoPrestazioni = archivioDB.GetElencoPrestazioni(elencoCodiciLavoratori, True, True, True, True, dataInizio, dataFine, codiceDitta, False, False, False)
            Else
                elencoPrestazioni.Clear()
            End If

            ' Chapters are built strictly in index order. This fixes their order in the printout
            ' and guarantees that elencoParagrafi already holds the title of every selected
            ' chapter when chapter 9 (index 8) receives it.
            For numValore = 0 To 8
                If elencoCap(numValore) Then
                    numParagrafi = numParagrafi + 1
                    ReDim Preserve elencoParagrafi(numParagrafi)
                    ' Example: with flags 0, 2, 4 and 8 set, the list grows to seven entries:
                    ' title 0, title 2, the role-profile title, title 4, the two results titles,
                    ' then title 8.
                    elencoParagrafi(numParagrafi) = systemDB.VociLinguaElenco("CapitoliRelazione", numValore)
                    If numValore = 2 Then
                        numParagrafi = numParagrafi + 1
                        ReDim Preserve elencoParagrafi(numParagrafi)
                        elencoParagrafi(numParagrafi) = systemDB.VociLingua(4582, "Profili di rischio e protocollo sanitario per mansione")
                    ElseIf numValore = 4 Then
                        ' Index 4 adds two entries at once, so the array grows by two and both new
                        ' slots are filled, the earlier slot first.
                        numParagrafi = numParagrafi + 2
                        ReDim Preserve elencoParagrafi(numParagrafi)
                        elencoParagrafi(numParagrafi - 1) = systemDB.VociLingua(9999, "Risultati visite mediche")
                        elencoParagrafi(numParagrafi) = systemDB.VociLingua(9999, "Risultati accertamenti integrativi")
                    End If
                    Select Case numValore
                        Case 0
                            exitCode = riempiTab_Relazione_cap_01(actStampa, numRiga, numGruppo, codiceDitta, dataInizio, dataFine)
                            ' Exit Try skips the success assignment after the loop. The chapter's
                            ' negative code is then returned unchanged and later chapters are not
                            ' built.
                            If exitCode < 0 Then Exit Try
                        Case 1
                            exitCode = riempiTab_Relazione_cap_02(actStampa, numRiga, numGruppo, codiceDitta, dataInizio, dataFine)
                            If exitCode < 0 Then Exit Try
                        Case 2
                            exitCode = riempiTab_Relazione_cap_03(actStampa, numRiga, numGruppo, codiceDitta, elencoCodiciMansioni)
                            If exitCode < 0 Then Exit Try
                        Case 3
                            exitCode = riempiTab_Relazione_cap_04(actStampa, numRiga, numGruppo, elencoPrestazioni)
                            If exitCode < 0 Then Exit Try
                        Case 4
                            exitCode = riempiTab_Relazione_cap_05(actStampa, numRiga, numGruppo, codiceDitta, elencoCodiciMansioni, elencoCodiciLavoratori, dataInizio, dataFine, elencoPrestazioni)
                            If exitCode < 0 Then Exit Try
                        Case 5
                            exitCode = riempiTab_Relazione_cap_06(actStampa, numRiga, numGruppo, codiceDitta, elencoCodiciLavoratori, dataInizio, dataFine)
                            If exitCode < 0 Then Exit Try
                        Case 6
                            exitCode = riempiTab_Relazione_cap_07(actStampa, numRiga, numGruppo, codiceDitta, elencoCodiciLavoratori)
                            If exitCode < 0 Then Exit Try
                        Case 7
                            exitCode = riempiTab_Relazione_cap_08(actStampa, numRiga, numGruppo, codiceDitta)
                            If exitCode < 0 Then Exit Try
                        Case 8
                            exitCode = riempiTab_Relazione_cap_09(actStampa, numRiga, numGruppo, codiceDitta, elencoParagrafi)
                            If exitCode < 0 Then Exit Try
                    End Select
                    ' The group number advances only after a selected chapter. All rows of one
                    ' chapter therefore share one group, and skipped chapters leave no gap in the
                    ' numbering.
                    numGruppo = numGruppo + 1
                End If
            Next

            exitCode = 1 'tutto O.K.

        Catch ex As Exception
            ' Only exceptions raised in this method reach here, because each chapter builder
            ' catches its own and returns -1 instead.
            ExceptionMessage(ex)

            exitCode = -1
        End Try

        Return exitCode
    End Function

    ''' <summary>
    ''' Builds the cover page in this order: the report title, the current user's two stamp lines,
    ''' twelve blank spacer rows, three title lines, the company name between blank rows, and the
    ''' period line. Every row follows one pattern: reset the detail record, tag it with the chapter
    ''' group, advance numRiga before assigning it so numbering continues from earlier chapters, set
    ''' one text slot, then append.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_01(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceDitta As Integer, dataInizio As DateTime, dataFine As DateTime) As Integer
        Dim actRiga As New FunzioniLoc.Record_Stampa_Det
        Dim exitCode As Integer = 0
        Dim nomeDitta As String = ""
        Dim testoRiga As String = ""
        Dim numRighe As Integer = 0

        Try
            ' The company name is read before any row is written, so a failed lookup aborts the
            ' chapter before it appends anything.
            nomeDitta = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)

            ' The same detail record is filled again for every row, so each row starts from
            ' Reset(True) instead of from the previous row's values.
            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            ' Heading lines on this page go into slot 29, the stamp lines into slot 25 and the
            ' company name into slot 28. The slot chosen decides where the layout places the text,
            ' and every value is cut to 200 characters.
            actRiga.ore(29) = Left(systemDB.VociLingua(4413, "Relazione Annuale sugli Accertamenti Sanitari Periodici"), 200)
            actStampa.elencoRighe.Add(actRiga)

            testoRiga = actUser.Timbro1
            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(25) = Left(testoRiga, 200)
            actStampa.elencoRighe.Add(actRiga)

            testoRiga = actUser.Timbro2
            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(25) = Left(testoRiga, 200)
            actStampa.elencoRighe.Add(actRiga)

            ' Twelve empty rows push the title block down the page below the stamp lines.
            For numRighe = 1 To 12
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actStampa.elencoRighe.Add(actRiga)
            Next

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(29) = Left(systemDB.VociLingua(4415, "RELAZIONE"), 200)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(29) = Left(systemDB.VociLingua(4416, "ACCERTAMENTI SANITARI PERIODICI"), 200)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(29) = Left(systemDB.VociLingua(4417, "ESEGUITI PRESSO L'AZIENDA"), 200)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(28) = Left(nomeDitta, 200)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)

            ' ToShortDateString gives only the date, in the culture's short date format, with no
            ' time part. The padding spaces keep both dates on one row with a gap between
            ' them.
            testoRiga = systemDB.VociLingua(4418, "Dal") & " " & dataInizio.ToShortDateString & "           "
            testoRiga = testoRiga & systemDB.VociLingua(4419, "Al") & " " & dataFine.ToShortDateString

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(29) = Left(testoRiga, 200)
            actStampa.elencoRighe.Add(actRiga)

            exitCode = 1 'tutto O.K.

        Catch ex As Exception
            ExceptionMessage(ex)

            exitCode = -1
        End Try

        Return exitCode
    End Function

    ''' <summary>
    ''' Builds the introduction: a heading, a localized sentence stating the period, the company
    ''' name, and the free text stored in the "RELAZIONE"/"TXT" file record. Each long text is
    ''' wrapped into rows of at most 145 characters in slot 1. exitCode has no initializer and
    ''' starts at 0, but every path assigns it before returning.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_02(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceDitta As Integer, dataInizio As DateTime, dataFine As DateTime) As Integer
        Dim actRiga As New FunzioniLoc.Record_Stampa_Det
        Dim exitCode As Integer
        Dim valStringa As String = ""
        Dim testoRiga As String = ""
        Dim elencoFiles As New List(Of Record_File)

        Try
            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(29) = Left(systemDB.VociLingua(4409, "INTRODUZIONE"), 100)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)

            ' Example, in the default language: "Nel Periodo dal <start> al <end> sono stati
            ' eseguiti gli Accertamenti Sanitari Periodici presso l'azienda:", with both dates in
            ' short date format. The sentence is then wrapped.
            valStringa = systemDB.VociLingua(4410, "Nel Periodo dal") & " " & dataInizio.ToShortDateString & " " & systemDB.VociLingua(4411, "al") & " " & dataFine.ToShortDateString
            valStringa = valStringa & " " & systemDB.VociLingua(4412, "sono stati eseguiti gli Accertamenti Sanitari Periodici presso l'azienda:")

            ' The loop ends only through DividiRighe, which receives valStringa and testoRiga by
            ' reference. It must move the next piece of at most 145 characters from the first into
            ' the second, and the Left call repeats that limit.
            Do While valStringa <> ""
                DividiRighe(valStringa, testoRiga, 145)
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(testoRiga, 145)
                actStampa.elencoRighe.Add(actRiga)
            Loop

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)

            ' valStringa is free to reuse here because the wrap loop above only exits once it is
            ' empty.
            valStringa = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(29) = Left(valStringa, 100)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)

            ' Only the first record returned is printed. With no record the text is empty and the
            ' loop below writes no rows.
            elencoFiles = archivioDB.Table_File_Get("RELAZIONE", "TXT", -99, "@@@@@", "@@@@@")
            If elencoFiles.Count > 0 Then
                valStringa = elencoFiles.Item(0).valore
            Else
                valStringa = ""
            End If
            Do While valStringa <> ""
                DividiRighe(valStringa, testoRiga, 145)
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(testoRiga, 145)
                actStampa.elencoRighe.Add(actRiga)
            Loop

            exitCode = 1 'tutto O.K.

        Catch ex As Exception
            ExceptionMessage(ex)

            exitCode = -1
        End Try

        Return exitCode
    End Function

    ''' <summary>
    ''' Builds the company-data chapter, followed by the risk profile and exam protocol of each role
    ''' in mansioniDitta. The company block is written only when the company record has a non-zero
    ''' code. The role section is always written; for an empty role list it reduces to its heading,
    ''' the legend and blank rows.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_03(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceDitta As Integer, ByVal mansioniDitta As List(Of Integer)) As Integer
        Dim actRiga As New FunzioniLoc.Record_Stampa_Det
        Dim actDitta As New Record_Ditte
        Dim actMansione As Record_Ditte_Mansioni
        Dim actRischio As Record_Rischi
        Dim exitCode As Integer
        Dim valStringa As String = ""
        Dim testoRiga As String = ""
        Dim conta_mansioni As Integer = 0
        Dim conta_righe As Integer = 0
        Dim codMansione As Integer
        Dim conta_esami As Integer
        Dim numVoci As Integer
        Dim noHeaderRischi As Boolean

        Try
            ' The result's codice is the only check made. A value of 0 skips the whole company
            ' block below.
            actDitta = archivioDB.Table_Ditte_Get(codiceDitta, False)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(29) = Left(systemDB.VociLingua(4422, "DATI GENERALI SULL'AZIENDA"), 100)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)

            ' dati generali
            If actDitta.codice <> 0 Then
                valStringa = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                ' Data rows pair a label in slot 10 with its value in slot 23, both cut to 135
                ' characters. Captions such as Sede Fiscale and Stabilimento stand alone in slot
                ' 0, and the labels under them are indented by two spaces.
                actRiga.ore(10) = Left(systemDB.VociLingua(4423, "Ragione Sociale") & ":", 135)
                actRiga.ore(23) = Left(valStringa, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(0) = Left(systemDB.VociLingua(4424, "Sede Fiscale"), 135)
                actStampa.elencoRighe.Add(actRiga)

                ' The s_ fields fill the Sede Fiscale block and the ul_ fields fill the
                ' Stabilimento block below. Both blocks use the same four address labels plus
                ' phone.
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4425, "Via/Piazza") & ":", 135)
                actRiga.ore(23) = Left(actDitta.s_indirizzo, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4426, "CAP") & ":", 135)
                actRiga.ore(23) = Left(actDitta.s_cap, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4427, "Comune") & ":", 135)
                actRiga.ore(23) = Left(actDitta.s_comune, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4428, "Provincia") & ":", 135)
                actRiga.ore(23) = Left(actDitta.s_provincia, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(5370, "Telefono") & ":", 135)
                actRiga.ore(23) = Left(actDitta.s_telefono, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(0) = Left(systemDB.VociLingua(4429, "Stabilimento"), 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4425, "Via/Piazza") & ":", 135)
                actRiga.ore(23) = Left(actDitta.ul_indirizzo, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4426, "CAP") & ":", 135)
                actRiga.ore(23) = Left(actDitta.ul_cap, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4427, "Comune") & ":", 135)
                actRiga.ore(23) = Left(actDitta.ul_comune, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(4428, "Provincia") & ":", 135)
                actRiga.ore(23) = Left(actDitta.ul_provincia, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left("  " & systemDB.VociLingua(5370, "Telefono") & ":", 135)
                actRiga.ore(23) = Left(actDitta.ul_telefono, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left(systemDB.VociLingua(4430, "ASL") & ":", 135)
                actRiga.ore(23) = Left(actDitta.ul_asl, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(10) = Left(systemDB.VociLingua(4431, "Codice Istat") & ":", 135)
                actRiga.ore(23) = Left(actDitta.s_codIstat, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                ' This row joins label and value in slot 1 with a 200-character limit, instead of
                ' using the label/value slot pair.
                actRiga.ore(1) = Left(systemDB.VociLingua(4432, "Lavorazione unica o prevalente") & ": " & actDitta.lavorazione, 200)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(0) = Left(systemDB.VociLingua(5379, "Medico competente"), 135)
                actRiga.ore(23) = Left(actDitta.med_nome, 135)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                ' The doctor's address continues the name block in the value slot and has no label
                ' of its own.
                actRiga.ore(23) = Left(actDitta.med_indirizzo, 135)
                actStampa.elencoRighe.Add(actRiga)

                valStringa = actDitta.med_telefono
                ' The phone row is written only for a non-empty number, and the number is prefixed
                ' with the localized "tel." word.
                If valStringa <> "" Then
                    valStringa = systemDB.VociLingua(5371, "tel.") & " " & valStringa
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(23) = Left(valStringa, 135)
                    actStampa.elencoRighe.Add(actRiga)
                End If

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(0) = Left(systemDB.VociLingua(4420, "CICLO PRODUTTIVO"), 100)
                actStampa.elencoRighe.Add(actRiga)

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actStampa.elencoRighe.Add(actRiga)

                ' The production-cycle text is wrapped the same way as the introduction. An empty
                ' cycle leaves only the blank rows around the heading.
                valStringa = actDitta.cicloProd
                Do While valStringa <> ""
                    DividiRighe(valStringa, testoRiga, 145)
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(1) = Left(testoRiga, 145)
                    actStampa.elencoRighe.Add(actRiga)
                Loop

                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actStampa.elencoRighe.Add(actRiga)
            End If

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            ' ToUpper follows the current culture, so the translated heading is uppercased by that
            ' culture's rules.
            actRiga.ore(0) = Left(systemDB.VociLingua(4582, "Profili di rischio e protocollo sanitario per mansione").ToUpper, 100)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            ' The legend explains the numbers shown in parentheses after each exam. The combined
            ' text is cut to 100 characters, so a long translation loses its end.
            valStringa = systemDB.VociLingua(9999, "Periodicità accertamenti in mesi")
            valStringa = valStringa & "; [0] = " & systemDB.VociLingua(9999, "accertamento effettuato a discrezione del Medico Competente")

            actRiga.ore(1) = Left(valStringa, 100)
            actStampa.elencoRighe.Add(actRiga)

            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)


            ' conta_mansioni numbers roles by their position in mansioniDitta, starting at 1, so
            ' the printed number is not the role code. The numbered label goes in slot 6 and the
            ' role name in slot 24.
            For Each codMansione In mansioniDitta
                numVoci = 0
                ' noHeaderRischi serves as a pending-caption flag for two lists. While it is True,
                ' the next row written also carries the list caption in slot 11. It then turns
                ' False, so later rows carry only their item in slot 5.
                noHeaderRischi = False
                actMansione = archivioDB.Table_DitteMansioni_Get(codMansione, False)
                conta_mansioni = conta_mansioni + 1
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                valStringa = systemDB.VociLingua(4583, "Mansione") & ": " & conta_mansioni.ToString
                actRiga.ore(6) = Left(valStringa, 135)
                actRiga.ore(24) = Left(actMansione.mansione, 135)
                actStampa.elencoRighe.Add(actRiga)

                ' rischi
                If actMansione.elencoRischi.Count > 0 Then
                    noHeaderRischi = True
                    For Each actRischio In actMansione.elencoRischi
                        actRiga.Reset(True)
                        actRiga.gruppo = numGruppo
                        numRiga = numRiga + 1
                        actRiga.riga = numRiga

                        If noHeaderRischi Then
                            noHeaderRischi = False
                            valStringa = systemDB.VociLingua(4585, "Rischi lavorativi") & ":"
                            actRiga.ore(11) = Left(valStringa, 135)
                        End If
                        actRiga.ore(5) = Left(actRischio.rischio, 135)
                        actStampa.elencoRighe.Add(actRiga)
                    Next
                End If

                ' esami e visite
                noHeaderRischi = True
                ' Twelve exam slots are scanned, so esami and periodi need at least twelve
                ' entries. Empty exam names are skipped, and the caption goes on the row of the
                ' first non-empty one.
                For conta_esami = 0 To 11
                    If actMansione.esami(conta_esami) <> "" Then
                        actRiga.Reset(True)
                        actRiga.gruppo = numGruppo
                        numRiga = numRiga + 1
                        actRiga.riga = numRiga

                        If noHeaderRischi Then
                            noHeaderRischi = False
                            valStringa = systemDB.VociLingua(4586, "Protocollo esami e visite") & ":"
                            actRiga.ore(11) = Left(valStringa, 135)
                        End If

                        valStringa = actMansione.esami(conta_esami)
                        ' When periodi holds -99 nothing is appended. Any other value, including
                        ' 0, is shown in parentheses. Example: an exam named "Audiometria" with
                        ' period 12 prints "Audiometria (12)", and with period 0 prints
                        ' "Audiometria (0)".
                        If actMansione.periodi(conta_esami) <> -99 Then
                            valStringa = valStringa & " (" & actMansione.periodi(conta_esami).ToString & ")"
                        End If
                        actRiga.ore(5) = Left(valStringa, 135)
                        actStampa.elencoRighe.Add(actRiga)
                    End If
                Next

            Next

            ' One blank row closes the role section after the last role.
            actRiga.Reset(True)
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actStampa.elencoRighe.Add(actRiga)


            exitCode = 1 'tutto O.K.

        Catch ex As Exception
            ' Rows appended before the failure stay in actStampa.elencoRighe. The caller then
            ' stops building further chapters and returns -1.
            ExceptionMessage(ex)

            exitCode = -1
        End Try

        Return exitCode
    End Function

#End Region

End Module
