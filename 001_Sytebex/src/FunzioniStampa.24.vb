' Fills a print header record with the rows of three kinds of report: one worker's vaccination
' record, a generic paged list, and a schedule of health checks grouped by company and department.
' Each function writes the three heading lines and the date-lock flag into actStampa.testo, sets a
' title, then appends detail rows to actStampa.elencoRighe. Each row is numbered by a running
' counter and tagged with a group index. A single detail record is reused for every row; it goes
' through Reset(True) before its ore cells are filled by column index. Labels come from
' systemDB.get_VociLingua with a default text, and each function returns 1 on success or -1 after
' passing the exception to ExceptionMessage.
Imports Sytebex.FunzioniGen
Imports Sytebex.FunzioniLoc


Partial Module FunzioniStampa

    ''' <summary>
    ''' Builds the vaccination report for the record whose code is codiceVaccinazione. It returns -1
    ''' without adding any row when none of the five dose dates is set. Otherwise it lists the
    ''' worker's details, the set doses, the response, the antibody titre, the cycle state, the next
    ''' due date, the notes, and then a stamp and signature area.
    ''' </summary>
    Private Function riempiTab_Vaccinazione(ByRef actStampa As Record_Stampa_Tes, ByVal codiceVaccinazione As Integer) As Integer
        Dim actRecDet As New Record_Stampa_Det
        Dim mioRecordLavVaccinazioni As New Record_Lav_Vaccinazioni
        Dim gruppi() As String
        Dim indGruppo As Integer = 0
        Dim indRiga As Integer = 0
        Dim itemRiga As Integer
        Dim strVaccinazione As String = ""
        Dim subDatiTitoloCorpoDitta As String = ""
        Dim valoreAttributo As String = ""
        Dim DatiEstratti As String = ""
        Dim timbro() As String
        Dim spazio As String = ""

        Try

            ' Builds a run of 50 dots, printed at the end as the line left blank for a signature.
            For index = 1 To 50
                spazio += "."
            Next

            mioRecordLavVaccinazioni = archivioDB.Table_LavVaccinazioni_Get(codiceVaccinazione, True)
            ' The date 1/1/1900 marks an empty dose slot throughout this function. This early
            ' return also guarantees that the title scan below finds a set date within data(0) to
            ' data(4).
            If mioRecordLavVaccinazioni.data(0) = #1/1/1900# And mioRecordLavVaccinazioni.data(1) = #1/1/1900# And mioRecordLavVaccinazioni.data(2) = #1/1/1900# And mioRecordLavVaccinazioni.data(3) = #1/1/1900# And mioRecordLavVaccinazioni.data(4) = #1/1/1900# Then
                Return -1
            End If

            ' An empty user or the "@@@@@" marker falls back to a fixed lookup key, so a stamp is
            ' still fetched. Its first two entries are printed near the end.
            If mioRecordLavVaccinazioni.mod_user <> "" And mioRecordLavVaccinazioni.mod_user <> "@@@@@" Then
                timbro = systemDB.GetTimbroMedico(mioRecordLavVaccinazioni.mod_user)
            Else
                timbro = systemDB.GetTimbroMedico("xyz")
            End If

            ' The three heading lines for this report type go into testo(20) to testo(22), each
            ' cut to 100 characters.
            gruppi = GetIntestazione(TipoStampa.lav_vaccinazione)
            actStampa.testo(20) = Left(gruppi(0), 100)
            actStampa.testo(21) = Left(gruppi(1), 100)
            actStampa.testo(22) = Left(gruppi(2), 100)
            ' When the system parameter is "S", testo(11) carries the "X" flag; otherwise it is
            ' left as it is.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            'SUB DATI
            '-------------------
            Dim indTitolo As Integer = 0
            ' Skips empty slots to find the first set dose. For example, with data(0) and data(1)
            ' empty and data(2) set, the title shows the date of data(2).
            Do While mioRecordLavVaccinazioni.data(indTitolo) = #1/1/1900#
                indTitolo += 1
            Loop
            ' The whole title, prefix included, is cut to 50 characters, so a long translated
            ' label can push the date out of it.
            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.get_VociLingua(5263, "Vaccinazione del") & " " & mioRecordLavVaccinazioni.data(indTitolo).ToShortDateString, 50)

            ' The worker's code and name are kept in docKey(5) and docKey(6); the name is printed
            ' again in the worker row below.
            actStampa.docKey(5) = mioRecordLavVaccinazioni.codLav.ToString
            actStampa.docKey(6) = archivioDB.GetAttributo("L_nome", mioRecordLavVaccinazioni.codLav, #1/1/1900#, #1/1/1900#, "", 0)

            'gruppo 0 LAVORATORE
            'riga
            actRecDet.Reset(True)
            ' Every row repeats the same three steps: set the group (always 0 in this report),
            ' increase indRiga, and store it, so rows are numbered 1, 2, 3 in the order they are
            ' added.
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            'in testa alla pagina
            actRecDet.ore(29) = Left(systemDB.get_VociLingua(5264, "Vaccinazione") & ": " & mioRecordLavVaccinazioni.tipo, 135)
            actStampa.elencoRighe.Add(actRecDet)

            'riga
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            ' A row with no cells filled acts as a blank spacer line.
            actStampa.elencoRighe.Add(actRecDet)

            'riga
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            'nome lavoratore
            actRecDet.ore(6) = Left(systemDB.get_VociLingua(4003, "Lavoratore:"), 100)
            actRecDet.ore(23) = Left(actStampa.docKey(6), 100)
            actStampa.elencoRighe.Add(actRecDet)

            'riga
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            'datanascita
            actRecDet.ore(6) = Left(systemDB.get_VociLingua(9999, "Data nascita:"), 100)
            ' The birth date is read as a text attribute and may not be a valid date.
            DatiEstratti = archivioDB.GetAttributo("L_nascita", mioRecordLavVaccinazioni.codLav, #1/1/1900#, #1/1/1900#, "", 0)
            ' Only a parseable birth date is printed, as a short date without its time.
            If IsDate(DatiEstratti) Then
                DatiEstratti = CDate(DatiEstratti).ToShortDateString
            Else
                DatiEstratti = ""
            End If
            actRecDet.ore(23) = Left(DatiEstratti, 100)
            actStampa.elencoRighe.Add(actRecDet)
            'riga
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actStampa.elencoRighe.Add(actRecDet)

            'riga
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            'valore
            actRecDet.ore(6) = Left(systemDB.get_VociLingua(3641, "Tipo vaccinazione"), 100)
            actRecDet.ore(23) = Left(mioRecordLavVaccinazioni.tipo, 100)
            actStampa.elencoRighe.Add(actRecDet)

            'data delle 5 vaccinazioni
            For index = 0 To 4
                ' Only set doses get a row, so the list has no gaps. A dose flagged "S" in
                ' prestExt gets "   (EXT)" after its date.
                If mioRecordLavVaccinazioni.data(index) <> #1/1/1900# Then
                    If mioRecordLavVaccinazioni.prestExt(index) = "S" Then
                        strVaccinazione = "   (EXT)"
                    Else
                        strVaccinazione = ""
                    End If

                    actRecDet.Reset(True)
                    actRecDet.gruppo = indGruppo
                    indRiga += 1
                    actRecDet.riga = indRiga
                    ' The label key moves with the slot: index 2 uses key 3644, with "Dose 3" as
                    ' the default text. The five slots thus use keys 3642 to 3646.
                    actRecDet.ore(6) = Left(systemDB.get_VociLingua(3642 + index, "Dose " & (index + 1).ToString), 100)
                    actRecDet.ore(23) = Left(mioRecordLavVaccinazioni.data(index).ToShortDateString & strVaccinazione, 100)
                    actStampa.elencoRighe.Add(actRecDet)
                End If
            Next


            'riga 
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actRecDet.ore(6) = Left(systemDB.get_VociLingua(3647, "Risposta"), 100)
            actRecDet.ore(23) = Left(mioRecordLavVaccinazioni.risposta, 100)
            actStampa.elencoRighe.Add(actRecDet)

            'riga 
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actRecDet.ore(6) = Left(systemDB.get_VociLingua(5734, "Titolo anticorpale"), 100)
            actRecDet.ore(23) = Left(mioRecordLavVaccinazioni.titoli, 100)
            actStampa.elencoRighe.Add(actRecDet)

            ' Only "S" counts as a complete cycle. Any other value, empty included, takes the
            ' other label, and both labels have an empty default.
            If mioRecordLavVaccinazioni.cicloCompleto = "S" Then
                strVaccinazione = systemDB.get_VociLingua(4074, "")
            Else
                strVaccinazione = systemDB.get_VociLingua(4073, "")
            End If
            'riga 
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actRecDet.ore(6) = Left(systemDB.get_VociLingua(5244, "Ciclo completo"), 100)
            actRecDet.ore(23) = Left(strVaccinazione, 100)
            actStampa.elencoRighe.Add(actRecDet)
            'riga 
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actRecDet.ore(6) = Left(systemDB.get_VociLingua(5245, "Prossima scadenza"), 100)
            ' The due-date row is always added; its value cell stays unfilled when the date is
            ' 1/1/1900.
            If mioRecordLavVaccinazioni.proxScadenza <> #1/1/1900# Then
                actRecDet.ore(23) = Left(mioRecordLavVaccinazioni.proxScadenza.ToShortDateString, 100)
            End If
            actStampa.elencoRighe.Add(actRecDet)


            'lettura stringa su più righe

            If mioRecordLavVaccinazioni.commenti <> "" Then
                Dim primaRiga As Boolean = True
                strVaccinazione = mioRecordLavVaccinazioni.commenti

                ' Each call to DividiRighe is given strVaccinazione and subDatiTitoloCorpoDitta,
                ' with 110 as the width. The loop ends only once strVaccinazione is empty, so each
                ' call must shorten it.
                Do Until strVaccinazione = ""
                    Call DividiRighe(strVaccinazione, subDatiTitoloCorpoDitta, 110)
                    actRecDet.Reset(True)
                    actRecDet.gruppo = indGruppo
                    indRiga += 1
                    actRecDet.riga = indRiga


                    ' Only the first piece of the notes carries the "Note" label; the rest
                    ' continue under it with an empty label cell.
                    If primaRiga Then
                        actRecDet.ore(6) = Left(systemDB.get_VociLingua(4560, "Note"), 100)
                        primaRiga = False
                    End If

                    ' Note pieces are cut to 110 characters, matching the split width, rather than
                    ' the 100 used for the other cells.
                    actRecDet.ore(23) = Left(subDatiTitoloCorpoDitta, 110)
                    Call actStampa.elencoRighe.Add(actRecDet)
                Loop
            End If


            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actStampa.elencoRighe.Add(actRecDet)


            'timbro
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            ' The stamp block is a label row in column 3, then the first two stamp entries in
            ' column 5.
            actRecDet.ore(3) = Left(systemDB.get_VociLingua(4374, ""), 100)

            actStampa.elencoRighe.Add(actRecDet)

            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            ' GetTimbroMedico must return at least two entries; a shorter array throws here, and
            ' the catch returns -1.
            actRecDet.ore(5) = Left(timbro(0), 100)

            actStampa.elencoRighe.Add(actRecDet)

            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actRecDet.ore(5) = Left(timbro(1), 100)

            actStampa.elencoRighe.Add(actRecDet)

            'riga
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actStampa.elencoRighe.Add(actRecDet)

            'firma
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            ' The dotted line is 50 characters, so the 100-character cut leaves it whole.
            actRecDet.ore(5) = Left(spazio, 100)

            actStampa.elencoRighe.Add(actRecDet)

            Return 1
        Catch ex As Exception
            ' Rows already added before the failure stay in actStampa.elencoRighe; the caller sees
            ' only the -1.
            ExceptionMessage(ex)
            Return -1
        End Try
    End Function


    ''' <summary>
    ''' Copies a prepared list into print rows. It adds a title row, optional header lines, optional
    ''' selection criteria, and then one block per page. Each page block has its own group number,
    ''' and its rows are laid out by the column count in actElenco.numColonne.
    ''' </summary>
    Private Function riempiTab_Elenco(ByRef actStampa As Record_Stampa_Tes, ByVal actElenco As Record_ElencoStampa_Tes) As Integer
        Dim actRecDet As New Record_Stampa_Det
        Dim gruppi As String()
        Dim indGruppo As Integer = 0
        Dim indRiga As Integer = 0
        Dim temp As String
        Dim st As String
        Dim rec As Record_ElencoStampa_Det
        Dim stringcomma As String()
        Dim maxCol As Integer

        Try
            ' The two schedule list types share the heading of the schedule report; every other
            ' type uses the generic list heading.
            Select Case actElenco.tipo
                Case "progAnno", "progGruppi"
                    gruppi = GetIntestazione(TipoStampa.programmazione)
                Case Else
                    gruppi = GetIntestazione(TipoStampa.elenco)
            End Select

            actStampa.testo(20) = Left(gruppi(0), 100)
            actStampa.testo(21) = Left(gruppi(1), 100)
            actStampa.testo(22) = Left(gruppi(2), 100)
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            'SUB DATI
            '-------------------
            actStampa.titolo = Left("Soltevik 2000 NE - " & actElenco.titolo, 50)

            'gruppo 0
            'riga TITOLO
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            'in testa alla pagina
            actRecDet.ore(28) = Left(actElenco.titolo, 100)
            actStampa.elencoRighe.Add(actRecDet)

            'righe testata
            If actElenco.righeTestata.Count > 0 Then

                'stampiamo gli elementi della testata
                actRecDet.Reset(True)
                actRecDet.gruppo = indGruppo
                indRiga += 1
                actRecDet.riga = indRiga
                ' A blank row separates the title from the header lines, which are added only when
                ' there is at least one.
                actStampa.elencoRighe.Add(actRecDet)

                For Each temp In actElenco.righeTestata
                    actRecDet.Reset(True)
                    actRecDet.gruppo = indGruppo
                    indRiga += 1
                    actRecDet.riga = indRiga
                    'in testa alla pagina
                    actRecDet.ore(1) = Left(temp, 100)
                    actStampa.elencoRighe.Add(actRecDet)
                Next
            End If

            'righe criteri di selezione
            If actElenco.criteriSel.Count > 0 Then
                ' The criteria block is a blank row, a fixed caption in column 0, and one row per
                ' criterion in column 1. It is skipped entirely when the list is empty.
                actRecDet.Reset(True)
                actRecDet.gruppo = indGruppo
                indRiga += 1
                actRecDet.riga = indRiga
                actStampa.elencoRighe.Add(actRecDet)

                'stampa titolo CRITERI DI SELEZIONE
                actRecDet.Reset(True)
                actRecDet.gruppo = indGruppo
                indRiga += 1
                actRecDet.riga = indRiga
                actRecDet.ore(0) = Left(systemDB.get_VociLingua(4579, "CRITERI DI SELEZIONE"), 100)
                actStampa.elencoRighe.Add(actRecDet)

                For Each st In actElenco.criteriSel
                    actRecDet.Reset(True)
                    actRecDet.gruppo = indGruppo
                    indRiga += 1
                    actRecDet.riga = indRiga
                    'in testa alla pagina
                    actRecDet.ore(1) = Left(st, 100)
                    actStampa.elencoRighe.Add(actRecDet)
                Next
            End If

            'righe
            actRecDet.Reset(True)
            actRecDet.gruppo = indGruppo
            indRiga += 1
            actRecDet.riga = indRiga
            actStampa.elencoRighe.Add(actRecDet)

            ' Each page starts with its heading in column 0, and then its data rows follow.
            For Each rec In actElenco.pagineRighe
                'Il test al tipo di elenco riguarda solo le intestazioni di pagina
                actRecDet.Reset(True)
                actRecDet.gruppo = indGruppo
                indRiga += 1
                actRecDet.riga = indRiga
                actRecDet.ore(0) = Left(rec.intestazioneElenco, 100)
                actStampa.elencoRighe.Add(actRecDet)

                For Each stringcomma In rec.righeElenco

                    ' The column count decides the layout of every data row; only 2 and 99 produce
                    ' rows.
                    maxCol = actElenco.numColonne
                    Select Case maxCol
                        Case 2
                            actRecDet.Reset(True)
                            actRecDet.gruppo = indGruppo
                            indRiga += 1
                            actRecDet.riga = indRiga
                            ' With two columns, the first two fields go to cells 4 and 5. For
                            ' example, {"Rossi", "12"} fills ore(4) with "Rossi" and ore(5) with
                            ' "12".
                            actRecDet.ore(4) = Left(stringcomma(0), 100)
                            actRecDet.ore(5) = Left(stringcomma(1), 100)
                            actStampa.elencoRighe.Add(actRecDet)
                        Case 99
                            'riga elenco per tutte le 25 possibili colonne (max20 dipende dalla larghezza carattere)
                            actRecDet.Reset(True)
                            actRecDet.gruppo = indGruppo
                            indRiga += 1
                            actRecDet.riga = indRiga

                            ' With 99, each data row must have at least 25 fields. Field n goes to
                            ' cell n, and empty fields leave their cell unfilled.
                            For index = 0 To 24
                                If stringcomma(index) <> "" Then
                                    actRecDet.ore(index) = Left(stringcomma(index), 100)
                                End If
                            Next
                            actStampa.elencoRighe.Add(actRecDet)

                        ' For any other column count the data rows are skipped, and the page keeps
                        ' only its heading row.
                        Case Else


                    End Select


                Next

                ' The header rows and the first page share group 0; each later page gets the next
                ' group number.
                indGruppo += 1
            Next

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try

    End Function
    ''' <summary>
    ''' Builds the health-check schedule. A new heading block starts each time the company code or
    ''' the department text changes from one record to the next. When flagCambiaPagina is True each
    ''' block gets a new group; otherwise blocks are separated by a blank row.
    ''' </summary>
    Private Function riempiTab_Programmazione(ByRef actStampa As Record_Stampa_Tes, ByVal actProgrammazione As Record_Programmazione_Tes, ByVal flagCambiaPagina As Boolean) As Integer
        Dim actRecDet As New Record_Stampa_Det
        Dim gruppi() As String
        Dim indGruppo As Integer = 0
        Dim indRiga As Integer = 0
        Dim oldDitta As String = ""
        Dim oldCodDitta As Integer = 0
        Dim oldIndice As Integer = 0
        Dim temp As String = ""
        Dim st As String = ""
        Dim rec As Record_Programmazione_Det


        Try
            gruppi = GetIntestazione(TipoStampa.programmazione)
            actStampa.testo(20) = Left(gruppi(0), 100)
            actStampa.testo(21) = Left(gruppi(1), 100)
            actStampa.testo(22) = Left(gruppi(2), 100)


            ' testo(0) and testo(1) carry the report name and the schedule's own title, in
            ' addition to the three heading lines.
            actStampa.testo(0) = Left(systemDB.get_VociLingua(4529, "Programmazione Accertamenti Sanitari"), 100)
            actStampa.testo(1) = Left(actProgrammazione.titolo, 100)
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.get_VociLingua(4528, "Programmazione Accertamenti"), 50)

            ' The comparison is with the previous record only. Records must therefore arrive
            ' grouped by company and department, or the same block heading is printed more than
            ' once.
            For Each rec In actProgrammazione.elencoRighe

                'tutto quello che c'è da scrivere prima delle righe è lettura del tipo
                If oldCodDitta <> rec.codDitta Or oldDitta <> rec.dittaReparto Then

                    ' With the flag set, the first block is already in group 1, since indGruppo is
                    ' increased before any row is added.
                    If flagCambiaPagina Then
                        indGruppo += 1
                    Else
                        'riga vuota
                        actRecDet.Reset(True)
                        actRecDet.gruppo = indGruppo
                        indRiga += 1
                        actRecDet.riga = indRiga
                        actStampa.elencoRighe.Add(actRecDet)
                    End If

                    oldCodDitta = rec.codDitta
                    oldDitta = rec.dittaReparto
                    ' Resetting the worker marker makes the first row of each new block show the
                    ' worker's identity, even when that worker ended the previous block.
                    oldIndice = 0
                    'riga scrittura titolo riparto
                    actRecDet.Reset(True)
                    actRecDet.gruppo = indGruppo
                    indRiga += 1
                    actRecDet.riga = indRiga
                    ' A "G" row is printed in bold. Here it holds the block labels, and the next
                    ' row, not bold, holds the values in the same cells 8, 4 and 9.
                    actRecDet.tipo = "G"
                    actRecDet.ore(8) = Left(systemDB.get_VociLingua(5270, "Azienda/Reparto"), 200)
                    actRecDet.ore(4) = Left(systemDB.get_VociLingua(9999, "Note"), 200)
                    actRecDet.ore(9) = Left(systemDB.get_VociLingua(4534, "Comune - Provincia"), 200)
                    actStampa.elencoRighe.Add(actRecDet)

                    'riga scrittura titolo riparto
                    actRecDet.Reset(True)
                    actRecDet.gruppo = indGruppo
                    indRiga += 1
                    actRecDet.riga = indRiga
                    ' Cells in this report are cut to 200 characters, not the 100 used by the
                    ' other reports.
                    actRecDet.ore(8) = Left(rec.dittaReparto, 200)
                    actRecDet.ore(4) = Left(rec.note, 200)
                    actRecDet.ore(9) = Left(rec.comuneProv, 200)
                    actStampa.elencoRighe.Add(actRecDet)

                    'scrittura titolo riga di stampa in grassetto
                    actRecDet.Reset(True)
                    actRecDet.gruppo = indGruppo
                    indRiga += 1
                    actRecDet.riga = indRiga
                    actRecDet.tipo = "G" 'riga in grassetto
                    actRecDet.ore(0) = Left(systemDB.get_VociLingua(4535, "Nome"), 200)
                    actRecDet.ore(1) = Left(systemDB.get_VociLingua(4536, "Sex"), 200)
                    actRecDet.ore(2) = Left(systemDB.get_VociLingua(4537, "Data nasc."), 200)
                    actRecDet.ore(10) = Left(systemDB.get_VociLingua(9999, "Sede"), 200)
                    actRecDet.ore(3) = Left(systemDB.get_VociLingua(4538, "Mansione"), 200)
                    actRecDet.ore(4) = Left(systemDB.get_VociLingua(4539, "Tipo Prestazione"), 200)
                    actRecDet.ore(5) = Left(systemDB.get_VociLingua(4540, "Data ultima eseguita"), 200)
                    actRecDet.ore(6) = Left(systemDB.get_VociLingua(4541, "Data pross."), 200)
                    actRecDet.ore(7) = Left(systemDB.get_VociLingua(4542, "Periodo"), 200)

                    actStampa.elencoRighe.Add(actRecDet)
                End If

                'scrittura singola riga prestazione
                actRecDet.Reset(True)
                actRecDet.gruppo = indGruppo
                indRiga += 1
                actRecDet.riga = indRiga

                ' Consecutive checks for the same worker print name, sex, birth date, site and job
                ' only on the first of them; the following rows show only the check columns.
                If oldIndice <> rec.codLav Then
                    oldIndice = rec.codLav
                    actRecDet.ore(0) = Left(rec.nome, 200)
                    actRecDet.ore(1) = Left(rec.sesso, 200)
                    actRecDet.ore(2) = Left(rec.dataNasc.ToShortDateString, 200)
                    actRecDet.ore(10) = Left(rec.sede, 200)
                    actRecDet.ore(3) = Left(rec.mansione, 200)
                End If

                actRecDet.ore(4) = Left(rec.accertamento, 200)


                ' An unset last or next date is printed as "-" instead of leaving the cell empty.
                If rec.dataLast <> #1/1/1900# Then
                    actRecDet.ore(5) = Left(rec.dataLast.ToShortDateString, 200)
                Else
                    actRecDet.ore(5) = "-"
                End If

                If rec.dataNext <> #1/1/1900# Then
                    actRecDet.ore(6) = Left(rec.dataNext.ToShortDateString, 200)
                Else
                    actRecDet.ore(6) = "-"
                End If
                ' The period is printed as its plain numeric text, with no unit added.
                actRecDet.ore(7) = Left(rec.periodo.ToString, 200)

                actStampa.elencoRighe.Add(actRecDet)

            Next

            Return 1
        Catch ex As Exception
            ' As in the other reports, an error leaves the rows built so far in place and returns
            ' -1.
            ExceptionMessage(ex)
            Return -1
        End Try

    End Function


End Module
