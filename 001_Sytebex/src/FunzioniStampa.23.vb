Partial Module FunzioniStampa

    ''' <summary>
    ''' Builds the print data for one worker examination into actStampa: the header texts, the
    ''' title, the document keys and an ordered list of rows in elencoRighe. It returns 1 when every
    ''' row was added. It returns -1 when the record carries the sentinel date checked below, or
    ''' when any step throws. On the throw path nothing already written to actStampa is removed, so
    ''' a caller that gets -1 may still find a partly filled elencoRighe and header.
    ''' </summary>
    Private Function riempiTab_Esame(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes, ByVal codiceEsame As Integer) As Integer
        ' rec is replaced by whatever Table_LavEsami_Get returns before any of its fields is read.
        ' Every exam value printed below comes from that returned record, not from this initial
        ' object.
        Dim rec As Record_Lav_Esami = New Record_Lav_Esami
        ' recRiga is the single row variable reused for every row of the report. Each row is
        ' reset, numbered, filled and handed to elencoRighe.Add, then the same variable is reset
        ' for the next row. A field that a block does not set holds whatever Reset(True) leaves in
        ' it.
        Dim recRiga As FunzioniLoc.Record_Stampa_Det = New FunzioniLoc.Record_Stampa_Det
        ' recZoom keeps this empty record unless the module branch runs. Only there is it replaced
        ' by the first entry of rec.elencoZoom, and only the Select cases read it.
        Dim recZoom As Record_Lav_Esami_Zoom = New Record_Lav_Esami_Zoom
        Dim stringa As String
        Dim d As Integer
        Dim elemento() As String
        ' numGruppo is local and starts at 0, so row numbers restart at 1 on every call. This
        ' function never clears elencoRighe, so rows left from an earlier call on the same
        ' actStampa stay ahead of the new ones and their riga values repeat.
        Dim numGruppo As Integer = 0
        ' gruppo is never assigned again after this line, so every row of the report is written
        ' with group 0.
        Dim gruppo As Integer = 0
        Dim k As Integer
        Dim risultato As Integer
        Dim testo As String = ""
        Dim tipoZoom As Integer = 0
        ' zoomPieno starts False and is set only inside the field scan. A record without a module,
        ' or one whose scanned fields all equal "@@@@@", therefore prints no module section.
        Dim zoomPieno As Boolean = False
        Dim lin As String = ""
        Dim timbro() As String
        Dim stringaControllo As String = ""
        Dim j As Integer
        Try


            ' creazione grid di stampa
            For j = 1 To 50
                ' After fifty passes stringaControllo holds 50 dots. It becomes the last row, and
                ' Left$ with a limit of 100 keeps all 50. The string is built before the record is
                ' read, so it is built even on the sentinel return.
                stringaControllo &= "."
            Next
            ' This is the only read of the exam. If it throws, control goes to the Catch before
            ' anything is written to actStampa, so the caller gets -1 with its data unchanged.
            rec = archivioDB.Table_LavEsami_Get(codiceEsame, True)
            ' The sentinel date marks an exam that was not read. Nothing has been written to
            ' actStampa yet, so returning here leaves the caller's data as it was.
            If rec.data = #1/1/1900# Then
                Return -1
            End If

            ' An author name that is empty or "@@@@@" falls back to the stamp looked up for "xyz".
            ' The returned array must hold at least two entries, because timbro(0) and timbro(1)
            ' are printed at the very end. A shorter array throws there, after all other rows were
            ' already added, and the function returns -1.
            If rec.mod_user <> "" And rec.mod_user <> "@@@@@" Then
                ' The And here evaluates both comparisons, which has no side effect with two
                ' string tests. The stamp lookup uses the stored author name exactly as it is on
                ' the record.
                timbro = systemDB.GetTimbroMedico(rec.mod_user)
            Else
                ' This branch also covers a Nothing author. In Visual Basic string comparison
                ' Nothing equals "", so the first test above is False for a missing name.
                timbro = systemDB.GetTimbroMedico("xyz")
            End If

            ' GetIntestazione must return at least three lines. Each line is cut to 100 characters
            ' into testo(20) to testo(22).
            elemento = GetIntestazione(TipoStampa.lav_esame)
            ' Only elemento(0) to elemento(2) are read, and any further header lines are ignored.
            ' With only two lines, testo(20) and testo(21) are set before elemento(2) throws, and
            ' those two stay filled after the function returns -1.
            actStampa.testo(20) = Microsoft.VisualBasic.Left$(elemento(0), 100)
            actStampa.testo(21) = Microsoft.VisualBasic.Left$(elemento(1), 100)
            actStampa.testo(22) = Microsoft.VisualBasic.Left$(elemento(2), 100)
            ' testo(11) is set to "X" only when the parameter is exactly "S". For any other value
            ' this code leaves testo(11) as the caller passed it.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                ' Under the default Option Compare Binary the test is case sensitive, so a stored
                ' "s" leaves testo(11) untouched.
                actStampa.testo(11) = "X"
            End If

            ' The whole title is cut to 50 characters. With the default texts it is 16 + 9 + 1 +
            ' 10 = 36 characters long, so nothing is cut.
            actStampa.titolo = Microsoft.VisualBasic.Left$("Soltevik 2000 NE - " & systemDB.get_VociLingua(5196, "Esame del") & " " & rec.data.ToShortDateString, 50)
            ' docKey must have indices up to 6. docKey(5) holds the worker code as text, and
            ' docKey(6), set next, holds the name looked up with that same code.
            actStampa.docKey(5) = rec.codLav.ToString
            ' The worker name is looked up by codLav. It is kept in docKey(6) and reused for the
            ' worker row below.
            actStampa.docKey(6) = archivioDB.GetAttributo("L_nome", rec.codLav, #1/1/1900#, #1/1/1900#, "", 0)


            ' Every row is built the same way: Reset(True), then gruppo, then numGruppo + 1 into
            ' riga, then the fields, then Add. gruppo stays 0 for the whole report, so riga alone
            ' gives each row its place. riga starts at 1 and rises by exactly one per added row,
            ' across all sections and modules. A new row must increment numGruppo before setting
            ' riga, or two rows end up with the same number.
            recRiga.Reset(True)
            ' This first row gets riga 1, because numGruppo starts at 0 and is raised before it is
            ' copied into riga.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            ' ore(29) is the only field cut at 135 characters. All other fields are cut at 100.
            ' Left$ returns the whole text when it is shorter than the limit.
            recRiga.ore(29) = Microsoft.VisualBasic.Left$(rec.tipo & " " & systemDB.get_VociLingua(5198, "del") & " " & rec.data.ToShortDateString, 135)
            ' The opening exam line combines the exam type and date. The Tipo Esame and Data rows
            ' below print these two values again, each under its own label.
            actStampa.elencoRighe.Add(recRiga)
            'riga vuota
            recRiga.Reset(True)
            ' This is a blank row. It is only reset, numbered and added, and it takes riga 2.
            ' Every blank row uses up a number, so removing one shifts every later riga down by
            ' one.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            actStampa.elencoRighe.Add(recRiga)

            ' The worker row takes riga 3. Its label is in ore(6) and the name read into docKey(6)
            ' is in ore(23).
            recRiga.Reset(True)
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            ' Header facts use ore(6) for the label and ore(23) for the value. Question rows
            ' further down use ore(2) and ore(5), and table rows use ore(6) with ore(11) to
            ' ore(13).
            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(4003, "Lavoratore:"), 100)
            ' Prints the name read into docKey(6) above, so docKey(6) must be set before this row.
            recRiga.ore(23) = Microsoft.VisualBasic.Left$(actStampa.docKey(6), 100)
            actStampa.elencoRighe.Add(recRiga)
            'riga vuota
            recRiga.Reset(True)
            ' A blank row at riga 4 separates the worker from the exam facts.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            actStampa.elencoRighe.Add(recRiga)
            'Tipo Esame
            recRiga.Reset(True)
            ' The Tipo Esame row takes riga 5. rec.tipo, printed here, is also the key that
            ' getTipoZoom uses further down to pick the module layout.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(3323, "Tipo Esame"), 100)
            recRiga.ore(23) = Microsoft.VisualBasic.Left$(rec.tipo, 100)
            actStampa.elencoRighe.Add(recRiga)
            'Data
            recRiga.Reset(True)
            ' The Data row takes riga 6. ToShortDateString uses the current culture's short date
            ' pattern, so the same exam date prints differently under different regional settings.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(3322, "Data"), 100)
            recRiga.ore(23) = Microsoft.VisualBasic.Left$(rec.data.ToShortDateString, 100)
            actStampa.elencoRighe.Add(recRiga)
            'numero all.
            recRiga.Reset(True)
            ' The attachment number row takes riga 7.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5378, "Numero allegato"), 100)
            ' The extra parentheses around rec.numAllegato do not change the value handed to
            ' Left$. The printed text is whatever that field converts to, cut at 100 characters.
            recRiga.ore(23) = Microsoft.VisualBasic.Left$((rec.numAllegato), 100)
            actStampa.elencoRighe.Add(recRiga)

            recRiga.Reset(True)
            ' The first result row takes riga 8 and is added even when the value is absent. This
            ' keeps the Risultato label in the report in every case.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(3324, "Risultato"), 100)
            ' -99.99 marks an absent result. Result 0 always gets its labelled row, left blank
            ' when it is absent. The unit is appended only when um is not "@@@@@". For example,
            ' 12.5 with um "mg/dl" prints "12.5 mg/dl". ToString follows the current culture, so
            ' under an Italian culture the same value prints "12,5 mg/dl".
            If rec.risultato(0) <> -99.99 Then
                lin = rec.risultato(0).ToString
                If rec.um <> "@@@@@" Then lin = lin & " " & rec.um
            Else
                lin = ""
            End If
            recRiga.ore(23) = Microsoft.VisualBasic.Left$(lin, 100)
            actStampa.elencoRighe.Add(recRiga)

            ' Results 1 to 4 get a row only when present. These rows carry no label in ore(6), so
            ' they read as further values under "Risultato". risultato must have an index 4.
            For k = 1 To 4
                ' For example, take results 5, -99.99, 7, -99.99 and -99.99 with um "mg/dl". k = 1
                ' is skipped and k = 2 adds "7 mg/dl" as riga 9. Each present result pushes every
                ' later riga up by one, so here compatibile becomes riga 10 instead of 9.
                If rec.risultato(k) <> -99.99 Then
                    recRiga.Reset(True)
                    recRiga.gruppo = gruppo
                    numGruppo = numGruppo + 1
                    recRiga.riga = numGruppo
                    lin = rec.risultato(k).ToString
                    ' The same unit um is appended to every present result. No result carries a
                    ' unit of its own.
                    If rec.um <> "@@@@@" Then lin = lin & " " & rec.um
                    recRiga.ore(23) = Microsoft.VisualBasic.Left$(lin, 100)
                    actStampa.elencoRighe.Add(recRiga)
                End If
            Next

            'compatibile
            recRiga.Reset(True)
            ' The compatibility row uses the question layout, with the label in ore(2) and the Yes
            ' or No text in ore(5). It is riga 9 when results 1 to 4 are all absent.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(3781, "Compatibile con i rischi professionali"), 100)
            ' Only "S" prints the Yes text. Any other value, including "" and "@@@@@", prints No.
            If rec.compatibile = "S" Then
                lin = systemDB.get_VociLingua(3363, "Si")
            Else
                lin = systemDB.get_VociLingua(3364, "No")
            End If
            recRiga.ore(5) = Microsoft.VisualBasic.Left$(lin, 100)
            actStampa.elencoRighe.Add(recRiga)
            'nellaNorma
            recRiga.Reset(True)
            ' The in-range row takes riga 10 when results 1 to 4 are all absent. It uses the same
            ' ore(2) and ore(5) question layout as the row before.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5637, "Risultato nella norma"), 100)
            ' The same rule applies as for compatibile: only "S" prints Yes, and any other value
            ' prints No.
            If rec.nellaNorma = "S" Then
                lin = systemDB.get_VociLingua(3363, "Si")
            Else
                lin = systemDB.get_VociLingua(3364, "No")
            End If
            recRiga.ore(5) = Microsoft.VisualBasic.Left$(lin, 100)
            actStampa.elencoRighe.Add(recRiga)
            'sintesi del risultato 

            recRiga.Reset(True)
            ' The conclusion rows take riga 11 to 13 when results 1 to 4 are all absent.
            ' conclusioni must hold at least three entries, because indices 0, 1 and 2 are read
            ' unconditionally.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(3326, "Sintesi del risultato"), 100)
            ' The three conclusion rows are always added, even when empty. Only the first carries
            ' the label. The other two sit under it in ore(23).
            recRiga.ore(23) = Microsoft.VisualBasic.Left$(rec.conclusioni(0), 100)
            actStampa.elencoRighe.Add(recRiga)
            ' The second conclusion line has no label and sits in ore(23), under the value of the
            ' row above.
            recRiga.Reset(True)
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(23) = Microsoft.VisualBasic.Left$(rec.conclusioni(1), 100)
            actStampa.elencoRighe.Add(recRiga)

            ' The third conclusion line ends the fixed header part of the report. With no extra
            ' results it is riga 13, and the module section or the closing block continues from
            ' riga 14.
            recRiga.Reset(True)
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(23) = Microsoft.VisualBasic.Left$(rec.conclusioni(2), 100)
            ' The conclusion rows are finished at this point. The next step picks the module
            ' layout from the exam type, so two exams of the same type always get the same layout
            ' choice.
            actStampa.elencoRighe.Add(recRiga)
            'riga zoom
            tipoZoom = systemDB.getTipoZoom(rec.tipo)
            ' A tipoZoom of 0 means the exam type has no specific module. Only elencoZoom(0) is
            ' printed, and any further entries are ignored. The Select below handles only 1 to 4
            ' and has no Case Else. Any other nonzero tipoZoom with filled fields prints the
            ' opening rows and heading of the module but no body.
            If tipoZoom <> 0 And rec.elencoZoom.Count > 0 Then
                ' Replaces the empty record created at the top with the first module entry. The
                ' scan and every case below read only this entry.
                recZoom = rec.elencoZoom(0)
                ' Scans fields 0 to 99 of the first module record, so campo must hold at least 100
                ' entries. The module section is printed only if at least one field differs from
                ' "@@@@@". An empty string counts as filled here. A record whose fields hold ""
                ' rather than "@@@@@" therefore still prints the whole module, with blank answers.
                For k = 0 To 99
                    ' This scan runs only when both tests above were true. Because that test uses
                    ' And rather than AndAlso, elencoZoom.Count is read even when tipoZoom is 0,
                    ' so an exam whose module list is Nothing throws and the function returns -1.
                    If recZoom.campo(k) <> "@@@@@" Then
                        ' For example, let every field be "@@@@@" except campo 57 = "20". k runs
                        ' from 0 to 56 without a match, stops at 57, and the module is printed. No
                        ' case reads fields 88 to 99, so a record whose only filled field is among
                        ' them still prints the module with every answer blank.
                        zoomPieno = True
                        Exit For
                    End If
                Next
                ' Every printed module opens with three rows: a blank row, the "Modulo specifico"
                ' heading in ore(28), and a blank row.
                If zoomPieno Then
                    ' riga vuota
                    recRiga.Reset(True)
                    ' With no extra results, the three opening rows of the module take riga 14 to
                    ' 16, and the first row of any case is riga 17. Each present result among
                    ' results 1 to 4 raises all of these numbers by one.
                    recRiga.gruppo = gruppo
                    numGruppo = numGruppo + 1
                    recRiga.riga = numGruppo
                    actStampa.elencoRighe.Add(recRiga)
                    ' riga zoom
                    recRiga.Reset(True)
                    ' The "Modulo specifico" heading goes in ore(28), a field that no other row in
                    ' this function uses.
                    recRiga.gruppo = gruppo
                    numGruppo = numGruppo + 1
                    recRiga.riga = numGruppo
                    recRiga.ore(28) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5139, "Modulo specifico"), 100)
                    actStampa.elencoRighe.Add(recRiga)
                    'riga vuota

                    recRiga.Reset(True)
                    ' This blank row closes the module opening. Whatever the case, the next row is
                    ' the first one written by the Select.
                    recRiga.gruppo = gruppo
                    numGruppo = numGruppo + 1
                    recRiga.riga = numGruppo
                    actStampa.elencoRighe.Add(recRiga)

                    ' Each case writes its rows straight after the module heading. Field numbers
                    ' are fixed per module, so changing an index here changes which stored answer
                    ' appears under a label.
                    Select Case tipoZoom
                        ' Hearing module layout. campo 0 to 22 are the questionnaire and exposure
                        ' answers, each printed as label ore(2) with value ore(5). campo 6 and
                        ' campo 7 share one row. The audiogram follows, with air conduction from
                        ' campo 23 and bone conduction from campo 47.
                        Case 1 '"Udito"
                            'prima pagina
                            recRiga.Reset(True)
                            ' The hearing layout adds 52 rows, riga 17 to 68 with no extra
                            ' results. The closing block then takes 69 to 74, so a full hearing
                            ' report without extra results has 74 rows.
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5063, "Secondo lei ci sente?"), 100)
                            stringa = recZoom.campo(0)
                            ' Each module field is checked this way before printing, so the
                            ' "@@@@@" marker never reaches the report as text.
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The months of hearing loss are taken from campo 1 and placed in riga
                            ' 18.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5064, "Da quanti mesi ha notato una diminuzione dell'udito?"), 100)
                            stringa = recZoom.campo(1)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The tinnitus answer is taken from campo 2 and placed in riga 19.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5065, "Presenta Acufeni"), 100)
                            stringa = recZoom.campo(2)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The ear disease answer is taken from campo 3 and placed in riga 20.
                            ' The "Quali" row after it prints campo 4 as the detail.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5066, "Ha avuto malattie dell'apparato uditivo"), 100)
                            stringa = recZoom.campo(3)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The "Quali" detail is riga 21. It has a label of its own, so it
                            ' prints even when campo 3 says no disease.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5067, "Quali"), 100)
                            stringa = recZoom.campo(4)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The head trauma answer is taken from campo 5 and placed in riga 22.
                            ' The year row that follows combines campo 6 and campo 7.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5068, "Ha avuto traumi cranici"), 100)
                            stringa = recZoom.campo(5)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The combined year row is riga 23. If campo 6 is "@@@@@" and campo 7
                            ' is "3", the printed text is " - 3". If both are "@@@@@", the cell
                            ' stays empty.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5069, "In quale anno"), 100)
                            stringa = recZoom.campo(6)
                            If stringa = "@@@@@" Then stringa = ""
                            ' campo 7 is appended after " - " whenever it is filled, even when
                            ' campo 6 was "@@@@@". In that case the text starts with the
                            ' separator, for example " - 3".
                            If recZoom.campo(7) <> "@@@@@" Then stringa = stringa & " - " & recZoom.campo(7)
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The ototoxic therapy answer is taken from campo 8 and placed in riga
                            ' 24.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5070, "Terapie con farmaci ototoss."), 100)
                            stringa = recZoom.campo(8)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The first drug row is riga 25. Its label key 5071 is shared with the
                            ' second drug row, so changing that translation changes both labels.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' Two drug and years pairs, campo 9 with 10 and campo 11 with 12,
                            ' reuse the same two labels.
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5071, "Farmaco"), 100)
                            stringa = recZoom.campo(9)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The years row for the first drug is riga 26 and reads campo 10. Its
                            ' label key 5072 is shared with the second years row.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5072, "per anni"), 100)
                            stringa = recZoom.campo(10)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The second drug row is riga 27 and reads campo 11.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5071, "Farmaco"), 100)
                            stringa = recZoom.campo(11)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The second years row is riga 28 and reads campo 12. It is the last
                            ' questionnaire row before the noise exposure part.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5072, "per anni"), 100)
                            stringa = recZoom.campo(12)

                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' riga vuota
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)
                            ' The exposure heading is riga 30. It sets only ore(2) and has no
                            ' value in ore(5).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5054, "ESPOSIZIONE LAVORATIVA A RUMORE:"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' Total work seniority is taken from campo 13 and placed in riga 31.
                            ' campo 13 to 17 then follow in field order, one row each.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5073, "Anzianità lavorativa totale (aa)"), 100)
                            stringa = recZoom.campo(13)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' Job seniority is taken from campo 14 and placed in riga 32.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5074, "Anzianità lavorativa di mansione (aa)"), 100)
                            stringa = recZoom.campo(14)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' Exposure seniority is taken from campo 15 and placed in riga 33.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5075, "Anzianità lavorativa di esposizione (aa)"), 100)
                            stringa = recZoom.campo(15)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The current personal exposure is taken from campo 16 and placed in
                            ' riga 34.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5076, "Attuale esposizione personale (Lep/d)"), 100)
                            stringa = recZoom.campo(16)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The protection means are taken from campo 17 and placed in riga 35.
                            ' The unlabelled row that follows continues them from campo 18.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5055, "Mezzi di protezione usati:"), 100)
                            stringa = recZoom.campo(17)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' This row has no label. campo 18 prints as a second line under "Mezzi
                            ' di protezione usati:".
                            stringa = recZoom.campo(18)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The INAIL question is taken from campo 19 and placed in riga 37. The
                            ' stored text is printed as is, and the code does not check it against
                            ' the letters shown in the label.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5077, "Domanda INAIL (X/C/R/A)"), 100)
                            stringa = recZoom.campo(19)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' Non-work exposure is taken from campo 20 and placed in riga 38.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5078, "Esposizione extralavorativa"), 100)
                            stringa = recZoom.campo(20)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' Rest hours are taken from campo 21 and placed in riga 39.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5079, "Riposo (ore)"), 100)
                            stringa = recZoom.campo(21)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The note row is riga 40 and reads campo 22. Its label key 5042 is
                            ' the same one the spirometry layout uses for its own note row.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5042, "Note"), 100)
                            stringa = recZoom.campo(22)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This blank row is riga 41 and ends the text answers. The audiogram
                            ' begins after it.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)
                            ' The "Via Aerea" section title is riga 42. It goes in ore(7), the
                            ' same field that the heading row puts "OD" in.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5056, "Via Aerea"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' This heading row puts "(Hz)", "OD" and "OS" in ore(6) to ore(8). The
                            ' data rows below put the frequency in ore(6) and the two ear values
                            ' in ore(11) and ore(12). The heading and value columns are different
                            ' fields, so moving one set without the other breaks the alignment.
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5058, "(Hz)"), 100)
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5061, "OD"), 100)
                            recRiga.ore(8) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5062, "OS"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The first air conduction row is riga 44. Each frequency label is a
                            ' language lookup of its own, from key 5080 to key 5090, so a
                            ' translation can change the printed frequency without changing which
                            ' field is read.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' Air conduction rows run over eleven frequencies, i = 0 for 125 Hz to
                            ' i = 10 for 8000 Hz. Row i reads the right ear from campo(23 + i) and
                            ' the left ear from campo(35 + i). For example, 1000 Hz is i = 4 and
                            ' reads campo 27 and campo 39. Field 34 lies between the two ranges
                            ' and is not printed.
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5080, "125"), 100)
                            stringa = recZoom.campo(23)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(35)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 250 Hz row is riga 45. It reads the right ear from campo 24 and
                            ' the left ear from campo 36.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5081, "250"), 100)
                            stringa = recZoom.campo(24)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(36)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 500 Hz row is riga 46. It reads campo 25 and campo 37.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5082, "500"), 100)
                            stringa = recZoom.campo(25)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(37)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 750 Hz row is riga 47. It reads campo 26 and campo 38.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5083, "750"), 100)
                            stringa = recZoom.campo(26)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(38)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 1000 Hz row is riga 48. It reads campo 27 and campo 39.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5084, "1000"), 100)
                            stringa = recZoom.campo(27)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(39)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 1500 Hz row is riga 49. It reads campo 28 and campo 40.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5085, "1500"), 100)
                            stringa = recZoom.campo(28)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(40)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 2000 Hz row is riga 50. It reads campo 29 and campo 41.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5086, "2000"), 100)
                            stringa = recZoom.campo(29)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(41)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 3000 Hz row is riga 51. It reads campo 30 and campo 42.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5087, "3000"), 100)
                            stringa = recZoom.campo(30)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(42)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 4000 Hz row is riga 52. It reads campo 31 and campo 43.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5088, "4000"), 100)
                            stringa = recZoom.campo(31)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(43)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 6000 Hz row is riga 53. It reads campo 32 and campo 44.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5089, "6000"), 100)
                            stringa = recZoom.campo(32)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(44)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 8000 Hz row is riga 54 and is the last air conduction row. It
                            ' reads campo 33 and campo 45, so campo 46 is not printed either.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5090, "8000"), 100)
                            stringa = recZoom.campo(33)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(45)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)

                            'riga vuota
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)
                            ' The "Via Ossea" title is riga 56. The heading row after it, riga 57,
                            ' repeats the same (Hz), OD and OS keys as the air conduction table.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5057, "Via Ossea"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5058, "(Hz)"), 100)
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5061, "OD"), 100)
                            recRiga.ore(8) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5062, "OS"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The first bone conduction row is riga 58. It reuses frequency keys
                            ' 5080 to 5090 in the same order as the air conduction rows.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' Bone conduction uses the same rows as air conduction. The right ear
                            ' reads campo(47 + i), from 47 at 125 Hz to 57 at 8000 Hz. The left
                            ' ear reads campo(59 + i) up to 1500 Hz (campo 64), then continues
                            ' from campo 67 at 2000 Hz to campo 71 at 8000 Hz. Fields 58, 65 and
                            ' 66 are not printed by this case.
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5080, "125"), 100)
                            stringa = recZoom.campo(47)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(59)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 250 Hz bone row is riga 59. It reads campo 48 and campo 60.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5081, "250"), 100)
                            stringa = recZoom.campo(48)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(60)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 500 Hz bone row is riga 60. It reads campo 49 and campo 61.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5082, "500"), 100)
                            stringa = recZoom.campo(49)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(61)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 750 Hz bone row is riga 61. It reads campo 50 and campo 62.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5083, "750"), 100)
                            stringa = recZoom.campo(50)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(62)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 1000 Hz bone row is riga 62. It reads campo 51 and campo 63.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5084, "1000"), 100)
                            stringa = recZoom.campo(51)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(63)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 1500 Hz bone row is riga 63. It reads campo 52 and campo 64, the
                            ' last left ear field before the jump.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5085, "1500"), 100)
                            stringa = recZoom.campo(52)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(64)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 2000 Hz bone row is riga 64. The right ear continues at campo
                            ' 53, but the left ear jumps to campo 67.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5086, "2000"), 100)
                            stringa = recZoom.campo(53)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(67)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 3000 Hz bone row is riga 65. It reads campo 54 and campo 68.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5087, "3000"), 100)
                            stringa = recZoom.campo(54)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(68)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 4000 Hz bone row is riga 66. It reads campo 55 and campo 69.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5088, "4000"), 100)
                            stringa = recZoom.campo(55)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(69)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 6000 Hz bone row is riga 67. It reads campo 56 and campo 70.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5089, "6000"), 100)
                            stringa = recZoom.campo(56)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(70)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The 8000 Hz bone row is riga 68 and is the last row of the hearing
                            ' layout. It reads campo 57 and campo 71, the highest field this case
                            ' prints.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5090, "8000"), 100)
                            stringa = recZoom.campo(57)
                            If stringa = "@@@@@" Then stringa = ""
                            'od
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(71)
                            If stringa = "@@@@@" Then stringa = ""
                            'os
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)


                        ' Spirometry module layout. campo 0 to 18 are the questionnaire answers.
                        ' Note is read from campo 20, and campo 19 is not printed. The ten
                        ' parameters from VC to FET 100% then read the measured value from
                        ' campo(21 + i) into ore(11) and the theoretical value from campo(31 + i)
                        ' into ore(12). For example, FEV1 is i = 3 and reads campo 24 and campo
                        ' 34.
                        Case 2 '"Spirometria"


                            ' The spirometry layout adds 32 rows, riga 17 to 48 with no extra
                            ' results. With the closing block, a report without extra results has
                            ' 54 rows.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5027, "Tossisce abitualmente quando si alza o durante il giorno?"), 100)
                            stringa = recZoom.campo(0)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The three-months cough answer is taken from campo 1 and placed in
                            ' riga 18.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5028, "Tossisce così per almeno 3 mesi all'anno?"), 100)
                            stringa = recZoom.campo(1)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This "Da quanti anni?" row is riga 19 and reads campo 2. Key 5029 is
                            ' used for three rows in this case, so one translation changes all
                            ' three labels.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5029, "Da quanti anni?"), 100)
                            stringa = recZoom.campo(2)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The sputum answer is taken from campo 3 and placed in riga 20.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5030, "Espettora abitualmente quando si alza, durante il giorno o la notte?"), 100)
                            stringa = recZoom.campo(3)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The three-months sputum answer is taken from campo 4 and placed in
                            ' riga 21.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5031, "Espettora così per almeno 3 mesi all'anno?"), 100)
                            stringa = recZoom.campo(4)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The second "Da quanti anni?" row is riga 22 and reads campo 5.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5029, "Da quanti anni?"), 100)
                            stringa = recZoom.campo(5)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The walking breathlessness answer is taken from campo 6 and placed
                            ' in riga 23.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5032, "Le viene affanno quando cammina in pianura a passo normale?"), 100)
                            stringa = recZoom.campo(6)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The stairs breathlessness answer is taken from campo 7 and placed in
                            ' riga 24.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5033, "Le viene affanno quando sale una rampa di scale a passo normale?"), 100)
                            stringa = recZoom.campo(7)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The dressing breathlessness answer is taken from campo 8 and placed
                            ' in riga 25.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5034, "Le viene affanno quando si veste o si sveste?"), 100)
                            stringa = recZoom.campo(8)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The asthma answer is taken from campo 9 and placed in riga 26.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5035, "Un medico le ha mai detto che soffre di asma?"), 100)
                            stringa = recZoom.campo(9)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The third "Da quanti anni?" row is riga 27 and reads campo 10.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5029, "Da quanti anni?"), 100)
                            stringa = recZoom.campo(10)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The breathlessness crisis answer is taken from campo 11 and placed
                            ' in riga 28.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5036, "Ha mai avuto crisi di mancanza di respiro?"), 100)
                            stringa = recZoom.campo(11)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The allergic rhinitis answer is taken from campo 12 and placed in
                            ' riga 29.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5037, "Ha mai sofferto di raffreddore allergico?"), 100)
                            stringa = recZoom.campo(12)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The respiratory disease answer is taken from campo 13 and placed in
                            ' riga 30. The two Malattia rows after it print campo 14 and campo 15.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5038, "Ha mai sofferto di malattie respiratorie?"), 100)
                            stringa = recZoom.campo(13)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The first Malattia row is riga 31. Both Malattia rows pass key 5039.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5039, "Malattia"), 100)
                            stringa = recZoom.campo(14)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The second Malattia row is riga 32 and reads campo 15.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5039, "Malattia"), 100)
                            stringa = recZoom.campo(15)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The breathing medication answer is taken from campo 16 and placed in
                            ' riga 33.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5040, "Assume farmaci per respirare meglio?"), 100)
                            stringa = recZoom.campo(16)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The first Farmaco row is riga 34 and reads campo 17. This layout
                            ' uses key 5041 for Farmaco, while the hearing layout uses 5071 for
                            ' the same default text.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5041, "Farmaco"), 100)
                            stringa = recZoom.campo(17)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The second Farmaco row is riga 35 and reads campo 18, the last field
                            ' before the skipped campo 19.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5041, "Farmaco"), 100)
                            stringa = recZoom.campo(18)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The note row is riga 36 and reads campo 20.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5042, "Note"), 100)
                            stringa = recZoom.campo(20)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This blank row is riga 37 and separates the questionnaire from the
                            ' parameter table.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo

                            actStampa.elencoRighe.Add(recRiga)
                            ' The table heading is riga 38 and sits in ore(7), while the values
                            ' below are written to ore(11) and ore(12).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' The column heading for measured, theoretical and percent is one text
                            ' in ore(7). It is not split over the value columns ore(11) and
                            ' ore(12).
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5043, "Parametri Mis. Teor. %"), 100)

                            actStampa.elencoRighe.Add(recRiga)

                            ' The VC row is riga 39. No parameter row writes a percentage value;
                            ' each row holds only the measured and the theoretical field.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5044, "VC"), 100)
                            stringa = recZoom.campo(21)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(31)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The FVC row is riga 40. It reads campo 22 and campo 32.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5045, "FVC"), 100)
                            stringa = recZoom.campo(22)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(32)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The PEF row is riga 41. It reads campo 23 and campo 33.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5046, "PEF"), 100)
                            stringa = recZoom.campo(23)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(33)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The FEV1 row is riga 42.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5047, "FEV1"), 100)
                            stringa = recZoom.campo(24)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(34)

                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Tiffenau row is riga 43. It reads campo 25 and campo 35.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5048, "Tiffenau"), 100)
                            stringa = recZoom.campo(25)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(35)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The FEF 25/75 row is riga 44. It reads campo 26 and campo 36.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5049, "FEF 25/75"), 100)
                            stringa = recZoom.campo(26)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(36)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Vmax 25 row is riga 45. It reads campo 27 and campo 37.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5050, "Vmax 25"), 100)
                            stringa = recZoom.campo(27)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(37)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Vmax 50 row is riga 46. It reads campo 28 and campo 38.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5051, "Vmax 50"), 100)
                            stringa = recZoom.campo(28)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(38)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Vmax 75 row is riga 47. It reads campo 29 and campo 39.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5052, "Vmax 75"), 100)
                            stringa = recZoom.campo(29)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(39)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The FET 100% row is riga 48 and is the last row of the spirometry
                            ' layout. campo 40 is the highest field this case reads.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5053, "FET 100%"), 100)
                            stringa = recZoom.campo(30)
                            If stringa = "@@@@@" Then stringa = ""
                            'misurato
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(40)
                            If stringa = "@@@@@" Then stringa = ""
                            'teorico
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)

                        ' The lab module has three tables (blood count, leukocyte formula,
                        ' chemistry), then two free-text rows, the lipid table, and single answer
                        ' rows. Blank rows separate the parts.
                        Case 3 '" Chimico Clinico"
                            ' The lab layout adds 36 rows, riga 17 to 52 with no extra results,
                            ' and the full report without extra results has 58 rows. The Emocromo
                            ' title uses ore(6), the label column of the data rows.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5120, "Emocromo"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The column heading row is riga 18. Its headings sit in ore(7) to
                            ' ore(9), while the data rows use ore(11) to ore(13).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5115, "Risultato"), 100)
                            recRiga.ore(8) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5117, "U.M."), 100)
                            recRiga.ore(9) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5118, "Val. rif."), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' The blood count uses blocks of five fields starting at 0, 5, 10, 15
                            ' and 20. Each row prints the result (base) in ore(11), the unit (base
                            ' + 2) in ore(12) and the reference (base + 3) in ore(13). base + 1
                            ' and base + 4 are not printed. For example, Emoglobina has base 15
                            ' and reads campo 15, 17 and 18.
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5121, "Leucociti"), 100)
                            stringa = recZoom.campo(0)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(2)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(3)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Eritrociti row is riga 20 and uses base 5, reading campo 5, 7
                            ' and 8.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5122, "Eritrociti"), 100)
                            stringa = recZoom.campo(5)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(7)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(8)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Ematocrito row is riga 21 and uses base 10, reading campo 10, 12
                            ' and 13.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5123, "Ematocrito"), 100)
                            stringa = recZoom.campo(10)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(12)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(13)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Emoglobina row is riga 22.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5124, "Emoglobina"), 100)
                            stringa = recZoom.campo(15)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(17)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(18)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Piastrine row is riga 23 and uses base 20, reading campo 20, 22
                            ' and 23. campo 24 is not printed, and the leukocyte formula starts at
                            ' campo 25.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5125, "Piastrine"), 100)
                            stringa = recZoom.campo(20)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(22)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(23)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            'riga vuota
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)
                            ' The formula title is riga 25 and, like Emocromo, sits in ore(6).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5126, "Formula leucocitaria"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The formula heading row is riga 26.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' The result heading of the formula table is one text: "Risultato
                            ' (Val. %)". It sits over a cell that holds the value and the
                            ' percentage joined by " - ".
                            stringa = systemDB.get_VociLingua(5115, "Risultato") & " (" & systemDB.get_VociLingua(5116, "Val. %") & ")"
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(stringa, 100)
                            recRiga.ore(8) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5118, "Val. rif."), 100)
                            recRiga.ore(9) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5119, "Val. rif. %"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Neutrofili row is riga 27.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' The leukocyte formula uses blocks of five fields starting at 25, 30,
                            ' 35, 40 and 45. The result (base) and the percentage (base + 1) share
                            ' one cell, joined by " - ". The reference is base + 3 and the
                            ' reference percentage is base + 4, matching the ore(8) and ore(9)
                            ' headings above. base + 2 is not printed. For example, Neutrofili
                            ' with campo 25 = "4.2" and campo 26 = "60" prints "4.2 - 60". When
                            ' only base + 1 is filled, the text starts with " - ".
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5127, "Neutrofili"), 100)
                            stringa = recZoom.campo(25)
                            If stringa = "@@@@@" Then stringa = ""
                            If recZoom.campo(26) <> "@@@@@" Then stringa = stringa & " - " & recZoom.campo(26)
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(28)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(29)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Linfociti row is riga 28 and uses base 30. The value and
                            ' percentage come from campo 30 and 31, and the references from campo
                            ' 33 and 34.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5128, "Linfociti"), 100)
                            stringa = recZoom.campo(30)
                            If stringa = "@@@@@" Then stringa = ""
                            If recZoom.campo(31) <> "@@@@@" Then stringa = stringa & " - " & recZoom.campo(31)
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(33)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(34)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Monociti row is riga 29 and uses base 35. It reads campo 35 and
                            ' 36 for the cell and campo 38 and 39 for the references.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5129, "Monociti"), 100)
                            stringa = recZoom.campo(35)
                            If stringa = "@@@@@" Then stringa = ""
                            If recZoom.campo(36) <> "@@@@@" Then stringa = stringa & " - " & recZoom.campo(36)
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(38)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(39)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Eosinofili row is riga 30 and uses base 40. It reads campo 40
                            ' and 41, then 43 and 44.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5130, "Eosinofili"), 100)
                            stringa = recZoom.campo(40)
                            If stringa = "@@@@@" Then stringa = ""
                            If recZoom.campo(41) <> "@@@@@" Then stringa = stringa & " - " & recZoom.campo(41)
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(43)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(44)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Basofili row is riga 31 and uses base 45. The joined value and
                            ' percentage are cut at 100 characters only after joining, so a long
                            ' pair loses the end of the percentage.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5131, "Basofili"), 100)
                            stringa = recZoom.campo(45)
                            If stringa = "@@@@@" Then stringa = ""
                            If recZoom.campo(46) <> "@@@@@" Then stringa = stringa & " - " & recZoom.campo(46)
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(48)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(49)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            'riga vuota
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)
                            ' The chemistry heading is riga 33. It repeats the three keys of the
                            ' blood count heading, and no title row is printed above it.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5115, "Risultato"), 100)
                            recRiga.ore(8) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5117, "U.M."), 100)
                            recRiga.ore(9) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5118, "Val. rif."), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Glicemia row is riga 34.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' The chemistry rows follow the same five-field layout as the blood
                            ' count, with bases 50, 55, 60, 65 and 70. For example, Gamma GT reads
                            ' campo 70, 72 and 73.
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5132, "Glicemia"), 100)
                            stringa = recZoom.campo(50)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(52)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(53)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Creatinina row is riga 35 and uses base 55, reading campo 55, 57
                            ' and 58.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5133, "Creatinina"), 100)
                            stringa = recZoom.campo(55)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(57)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(58)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The GOT/ASL row is riga 36 and uses base 60, reading campo 60, 62
                            ' and 63.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5134, "GOT/ASL"), 100)
                            stringa = recZoom.campo(60)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(62)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(63)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The GPT/ALT row is riga 37 and uses base 65, reading campo 65, 67
                            ' and 68.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5135, "GPT/ALT"), 100)
                            stringa = recZoom.campo(65)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(67)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(68)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The Gamma GT row is riga 38 and ends the chemistry table. campo 74
                            ' is not printed, since the free-text rows start at campo 75.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5136, "Gamma GT"), 100)
                            stringa = recZoom.campo(70)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(72)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(73)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            'riga vuota
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)
                            ' The urine row is riga 40.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' campo 75 and campo 76 are free text. They are printed as label
                            ' ore(6) with value ore(23), like the header facts.
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5137, "Es. urine"), 100)
                            stringa = recZoom.campo(75)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(23) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The "Altri esami" row is riga 41 and reads campo 76 into ore(23).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5138, "Altri esami"), 100)
                            stringa = recZoom.campo(76)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(23) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            'riga vuota
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)

                            ' The lipid heading is riga 43.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' The lipid table headings are Totale, HDL and LDL. Cholesterol fills
                            ' ore(11) to ore(13) from campo 77 to 79. Triglycerides fill only
                            ' ore(11), from campo 80. Every label from here to the end of this
                            ' case passes the same key 9999 and differs only in its default text.
                            recRiga.ore(7) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Totale"), 100)
                            recRiga.ore(8) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "HDL"), 100)
                            recRiga.ore(9) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "LDL"), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            'colesterolo
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Colesterolo"), 100)
                            stringa = recZoom.campo(77)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(78)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(79)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            'trigliceridi
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(6) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Trigliceridi"), 100)
                            stringa = recZoom.campo(80)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(11) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)

                            'leucoc
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            ' campo 81 to 87 each give one answer row, with label ore(2) and value
                            ' ore(5), in field order.
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Leucociti"), 100)
                            stringa = recZoom.campo(81)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)

                            'anemie
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "RBC/anemie"), 100)
                            stringa = recZoom.campo(82)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)

                            'glicemia
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Glicemia"), 100)
                            stringa = recZoom.campo(83)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)

                            'transaminasi
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Transaminasi"), 100)
                            stringa = recZoom.campo(84)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)

                            'urine
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Esami urine"), 100)
                            stringa = recZoom.campo(85)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)
                            'elettr
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Elettroforesi"), 100)
                            stringa = recZoom.campo(86)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)
                            'colester
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo

                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(9999, "Colesterolo/TG [LDL] [HDL] [COL. TOT.]"), 100)
                            stringa = recZoom.campo(87)
                            If stringa = "@@@@@" Then stringa = ""

                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)
                        ' Vision module layout. The O.D. and O.S. headings sit in ore(8) and
                        ' ore(9). The paired rows below put the right and left values in ore(12)
                        ' and ore(13), from campo 0-1, 2-3, 5-6, 7-8, 9-10 and 11-12. campo 4 is a
                        ' single answer in ore(5).
                        Case 4 ' otto


                            ' The vision layout adds 23 rows, riga 17 to 39 with no extra results,
                            ' and the full report without extra results has 45 rows. This heading
                            ' row sets only ore(8) and ore(9).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(8) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5094, "O.D."), 100)
                            recRiga.ore(9) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5095, "O.S."), 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The distance correction row is riga 18. The label is in ore(2), and
                            ' campo 0 and campo 1 fill ore(12) and ore(13).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5096, "Correzione in uso per lontano"), 100)
                            stringa = recZoom.campo(0)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(1)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)

                            ' The near correction row is riga 19 and reads campo 2 and campo 3.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5097, "Correzione in uso per vicino"), 100)
                            stringa = recZoom.campo(2)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(3)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)

                            ' The correction type row is riga 20. It is the only row in the paired
                            ' part that puts its single value in ore(5).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5098, "Tipo di correzione"), 100)
                            stringa = recZoom.campo(4)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The distance acuity row is riga 21 and reads campo 5 and campo 6.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5099, "Acuità della vista da lontano"), 100)
                            stringa = recZoom.campo(5)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(6)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)
                            ' The lens test row is riga 22 and reads campo 7 and campo 8. The
                            ' stored codes are printed as is, without checking them against the
                            ' letters shown in the label.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5100, "Lente + 1D (U=uguale/M=meno bene)"), 100)
                            stringa = recZoom.campo(7)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(8)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)
                            ' The red-green test row is riga 23 and reads campo 9 and campo 10.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5101, "Test Rosso-Verde  (U=uguale/R/V)"), 100)
                            stringa = recZoom.campo(9)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(10)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)
                            ' The astigmatism row is riga 24 and reads campo 11 and campo 12. It
                            ' is the last paired row.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5102, "Astigmatismo (U=uguale/S=sfuocato)"), 100)
                            stringa = recZoom.campo(11)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(12) = Microsoft.VisualBasic.Left$(stringa, 100)
                            stringa = recZoom.campo(12)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(13) = Microsoft.VisualBasic.Left$(stringa, 100)

                            actStampa.elencoRighe.Add(recRiga)
                            ' riga vuota
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            actStampa.elencoRighe.Add(recRiga)


                            ' The first single answer row is riga 26. Its label keys alternate
                            ' between two runs, 5103 to 5106 and 5108 to 5111, while the fields
                            ' stay in numeric order.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' campo 13 to 22 are single answers, each with label ore(2) and value
                            ' ore(5), one field per row in numeric order.
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5103, "Forie V.L. (N=normale/A=alterato)"), 100)
                            stringa = recZoom.campo(13)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 27 and reads campo 14 under key 5108.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5108, "Forie V.I. (N=normale/A=alterato)"), 100)
                            stringa = recZoom.campo(14)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 28 and reads campo 15 under key 5104.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5104, "Acuità binoculare da vicino"), 100)
                            stringa = recZoom.campo(15)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 29 and reads campo 16 under key 5109.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5109, "Fusione (N=normale/A=alterato)"), 100)
                            stringa = recZoom.campo(16)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 30 and reads campo 17 under key 5105.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5105, "Acuità binoculare intermedia"), 100)
                            stringa = recZoom.campo(17)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 31 and reads campo 18 under key 5110.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5110, "Stereoscopia (N=normale/A=alterato)"), 100)
                            stringa = recZoom.campo(18)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 32 and reads campo 19 under key 5106.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5106, "Acuità binoculare da lontano"), 100)
                            stringa = recZoom.campo(19)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 33 and reads campo 20 under key 5111.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5111, "Visione Colori (N=normale/A=alterato)"), 100)
                            stringa = recZoom.campo(20)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 34 and reads campo 21 under key 5112.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5112, "Visione Contrasti (N=normale/A=alterato)"), 100)
                            stringa = recZoom.campo(21)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' This row is riga 35 and reads campo 22 under key 5113, the last
                            ' single answer.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5113, "Visione Mesopica (N=normale/A=alterato)"), 100)
                            stringa = recZoom.campo(22)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)


                            ' The diagnosis heading is riga 36. It sets only the label in ore(2).
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1
                            recRiga.riga = numGruppo
                            ' The heading is followed by three unlabelled lines from campo 23, 24
                            ' and 25, printed in ore(1).
                            recRiga.ore(2) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(5107, "Diagnosi conclusiva e Note"), 100)
                            actStampa.elencoRighe.Add(recRiga)

                            ' The first diagnosis line is riga 37 and reads campo 23. These three
                            ' lines use ore(1), a field that no other row in this function writes.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            stringa = recZoom.campo(23)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(1) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The second diagnosis line is riga 38 and reads campo 24.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            stringa = recZoom.campo(24)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(1) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)
                            ' The third diagnosis line is riga 39 and is the last row of the
                            ' vision layout. It reads campo 25.
                            recRiga.Reset(True)
                            recRiga.gruppo = gruppo
                            numGruppo = numGruppo + 1

                            recRiga.riga = numGruppo
                            stringa = recZoom.campo(25)
                            If stringa = "@@@@@" Then stringa = ""
                            recRiga.ore(1) = Microsoft.VisualBasic.Left$(stringa, 100)
                            actStampa.elencoRighe.Add(recRiga)


                    End Select

                End If
            End If
            ' The closing block is printed for every exam, with or without a module: a blank row,
            ' the label in ore(3), two stamp lines, a blank row and the dot row.
            recRiga.Reset(True)
            ' Without a module and without extra results, the closing block takes riga 14 to 19,
            ' so the shortest complete report has 19 rows. A printed module adds its three opening
            ' rows plus its case rows before this point.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            actStampa.elencoRighe.Add(recRiga)
            recRiga.Reset(True)
            ' The closing label row follows the blank row and sits in ore(3).
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            ' This is the only label lookup in the function that passes an empty default text.
            recRiga.ore(3) = Microsoft.VisualBasic.Left$(systemDB.get_VociLingua(4374, ""), 100)
            actStampa.elencoRighe.Add(recRiga)
            recRiga.Reset(True)
            ' The first stamp line goes in ore(5), the same field the dot row uses two rows later.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            ' The two stamp lines read timbro(0) and timbro(1), so the array looked up at the
            ' start needs at least two entries.
            recRiga.ore(5) = Microsoft.VisualBasic.Left$(timbro(0), 100)
            actStampa.elencoRighe.Add(recRiga)
            recRiga.Reset(True)
            ' The second stamp line reads timbro(1). Any entries after index 1 are not printed.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            recRiga.ore(5) = Microsoft.VisualBasic.Left$(timbro(1), 100)
            actStampa.elencoRighe.Add(recRiga)
            ' riga vuota
            recRiga.Reset(True)
            ' This blank row separates the stamp from the closing dot row.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            actStampa.elencoRighe.Add(recRiga)
            recRiga.Reset(True)
            ' The dot row is numbered like every other row. With no module and no extra results
            ' its riga is 19, and with the hearing layout it is 74.
            recRiga.gruppo = gruppo
            numGruppo = numGruppo + 1
            recRiga.riga = numGruppo
            ' The dot row is always the last row added, so its riga equals the final numGruppo.
            recRiga.ore(5) = Microsoft.VisualBasic.Left$(stringaControllo, 100)
            actStampa.elencoRighe.Add(recRiga)
            ' Assigning to the function name sets the result, and leaving the Try normally returns
            ' 1.
            riempiTab_Esame = 1
        Catch ex As Exception
            ' Any exception in the steps above lands here. The rows and header fields written
            ' before it stay in actStampa, and the caller gets -1.
            ExceptionMessage(ex)   ' torna errore
            ' The sentinel return and this failure path both give -1, so the result alone does not
            ' tell the caller which of the two happened.
            Return -1

        End Try

    End Function

End Module
