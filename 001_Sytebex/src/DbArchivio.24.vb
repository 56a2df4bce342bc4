' Reads and writes company records in three tables: groups (a_Ditte_Gruppi), job roles
' (a_Ditte_Mansioni) and notes (a_Ditte_Note). Every statement is built as SQL text, and each row
' is scoped by the shared _indiceArchivio together with its Codice. On write, "@@@@@" strings, -99
' numbers and the #1/1/1900# date mean an empty value and become SQL Null. Inserts get a fresh
' code from GetNewCodice and return it, while updates first check DatiValidi(False) and return the
' affected row count. Job-role reads also load the risk list under kind "D" and reorder the exam
' slots, and job-role writes save that risk list after the main row.
Partial Public Class DbArchivio

    ''' <summary>
    ''' Inserts a new group row and returns its new code, or -1 on any failure. When
    ''' flagTransazioneLoc is True, the insert runs in its own transaction. Otherwise it joins
    ''' whatever transaction the caller has open on _db. The code is drawn before any local
    ''' transaction starts.
    ''' </summary>
    Public Function Table_DitteGruppi_Insert(ByVal actRecord As Record_Ditte_Gruppi, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim commSQL As String
        Dim inTrans As Boolean = False

        Try

            'impostazione nuovo codice record
            actRecord.codice = GetNewCodice("a_Ditte_Gruppi")
            ' A negative code from GetNewCodice stops the method before any SQL is built. At this
            ' point actRecord.codice already holds that negative value.
            If actRecord.codice < 0 Then
                Table_DitteGruppi_Insert = -1
                Exit Function
            End If

            ' The INSERT has no column list, so the values must follow the table's column order
            ' exactly. For this table that is 22 values: archive, code, company, group, 12 exams,
            ' period, start date, comments, active flag, modification date and modification user.
            commSQL = "INSERT INTO a_Ditte_Gruppi VALUES ("

            ' --- tic ---
            commSQL = commSQL & _indiceArchivio.ToString & ","

            '--- codice---
            commSQL = commSQL & actRecord.codice.ToString & ","

            '--- codice ditta
            commSQL = commSQL & actRecord.codDitta.ToString & ","

            '--- gruppo
            If actRecord.gruppo = "@@@@@" Then
                ' "@@@@@" is the record's empty marker for text fields and is written as SQL Null.
                ' Any other text passes through FunzioniGen.TogliApici and is then wrapped in
                ' single quotes.
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.gruppo) & "',"
            End If

            '--- esami ---
            For i As Integer = 0 To 11
                ' The 12 exam slots are written in index order 0 to 11. Since the values are
                ' positional, slot 0 lands in the table's first exam column.
                If actRecord.esami(i) = "@@@@@" Then
                    commSQL = commSQL & "Null,"
                Else
                    commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.esami(i)) & "',"
                End If
            Next

            '--- periodi ---
            If actRecord.periodo = -99 Then
                ' -99 is the empty marker for the period and becomes Null. Any other number is
                ' written unquoted.
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & actRecord.periodo.ToString & ","
            End If

            '--- data inizio ---
            If actRecord.dataInizio = #1/1/1900# Then
                ' #1/1/1900# is the empty date and becomes Null. Other dates are turned to text
                ' and passed to _db.ScriviData, whose result is placed in the SQL with no extra
                ' quotes here.
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & _db.ScriviData(actRecord.dataInizio.ToString) & ","
            End If

            '--- commenti ---
            If actRecord.commenti = "@@@@@" Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If

            '--- flag aziende attive? --
            commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.attivo) & "',"

            '--- data modifica --
            If actRecord.mod_data = #1/1/1900# Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            '--- utente modifica --
            If actRecord.mod_user = "@@@@@" Then
                ' The last value closes the VALUES list, so this branch and the one below both end
                ' with ")" instead of a comma.
                commSQL = commSQL & "Null)"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.mod_user) & "')"
            End If

            ' TransBegin runs only after the SQL is fully built. An exception while building
            ' therefore never leaves a transaction open, and inTrans records whether a rollback is
            ' owed.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                inTrans = True
            End If

            ' A result of zero or less means no row was written. The local transaction, if any, is
            ' rolled back and -1 is returned.
            If _db.EseguiComando(commSQL) <= 0 Then
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And inTrans Then
                _db.TransCommit()
                inTrans = False
            End If


            ' On success the caller gets the newly assigned code, not a row count.
            Return actRecord.codice

        Catch ex As Exception

            ' Every exception is reported through FunzioniGen.ExceptionMessage and then mapped to
            ' -1. The rollback runs only if this method itself began the transaction.
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And inTrans Then
                _db.TransRollBack()
            End If
            Return -1

        End Try
    End Function


    ''' <summary>
    ''' Rewrites every column of one group row, matched by archive and code, and returns the number
    ''' of rows changed or -1. Transaction handling mirrors the insert.
    ''' </summary>
    Public Function Table_DitteGruppi_Update(ByVal actRecord As Record_Ditte_Gruppi, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim commSQL As String
        Dim retVal As Integer = -1
        Dim inTrans As Boolean = False

        Try

            '--- controllo integrita' dati
            If actRecord.DatiValidi(False) = False Then
                ' The record must pass DatiValidi(False) before any SQL is built. The insert path
                ' has no such check.
                Return -1
            End If

            ' Each assignment below ends with a comma except the last one, LastMod_User. That lets
            ' the WHERE clause follow it directly.
            commSQL = "UPDATE a_Ditte_Gruppi SET"

            '--- codice ditta --
            If actRecord.codDitta = -99 Then
                ' A company code of -99 clears the Ditta column to Null. The insert writes
                ' codDitta as it is.
                commSQL = commSQL & " Ditta = Null,"
            Else
                commSQL = commSQL & " Ditta = " & actRecord.codDitta.ToString & ","
            End If

            '--- gruppo --
            If actRecord.gruppo = "@@@@@" Then
                commSQL = commSQL & " Gruppo = Null,"
            Else
                commSQL = commSQL & " Gruppo = '" & FunzioniGen.TogliApici(actRecord.gruppo) & "',"
            End If

            '--- esami ---
            For i As Integer = 0 To 11
                ' Slot i maps to column Esame_(i+1), so index 0 updates Esame_1 and index 11
                ' updates Esame_12.
                If actRecord.esami(i) = "@@@@@" Then
                    commSQL = commSQL & " Esame_" & (i + 1).ToString & " = Null,"
                Else
                    commSQL = commSQL & "Esame_" & (i + 1).ToString & " = '" & FunzioniGen.TogliApici(actRecord.esami(i)) & "',"
                End If
            Next

            '--- periodo ---
            If actRecord.periodo = -99 Then
                commSQL = commSQL & " Periodo = Null,"
            Else
                commSQL = commSQL & " Periodo = " & actRecord.periodo.ToString & ","
            End If

            '--- data inizio ---
            If actRecord.dataInizio = #1/1/1900# Then
                commSQL = commSQL & " DataInizio = Null,"
            Else
                commSQL = commSQL & " DataInizio = " & _db.ScriviData(actRecord.dataInizio.ToString) & ","
            End If

            '--- commenti ---
            If actRecord.commenti = "@@@@@" Then
                commSQL = commSQL & " Commenti = Null,"
            Else
                commSQL = commSQL & " Commenti = '" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If


            '--- flag aziende attive? --
            If actRecord.attivo = "@@@@@" Then
                ' An empty active flag is stored as 'N' rather than Null. An unset record is
                ' therefore saved as inactive.
                commSQL = commSQL & " Attivo = 'N',"
            Else
                commSQL = commSQL & " Attivo = '" & FunzioniGen.TogliApici(actRecord.attivo) & "',"
            End If

            '--- data modifica --
            If actRecord.mod_data = #1/1/1900# Then
                commSQL = commSQL & " LastMod_Data = Null,"
            Else
                commSQL = commSQL & " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            '--- utente modifica --
            If actRecord.mod_user = "@@@@@" Then
                ' There is no trailing comma here because this is the last SET item.
                commSQL = commSQL & " LastMod_User = Null"
            Else
                commSQL = commSQL & " LastMod_User = '" & FunzioniGen.TogliApici(actRecord.mod_user) & "'"
            End If

            '--- condizioni di selezione ---
            commSQL = commSQL & " WHERE Archivio = " & _indiceArchivio.ToString
            ' Both conditions are needed: Codice alone could match rows belonging to other
            ' archives in the same table.
            commSQL = commSQL & " AND Codice = " & actRecord.codice.ToString

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                inTrans = True
            End If

            ' EseguiComando returns the affected row count. If no row has this archive and code,
            ' the count is 0 and the method returns -1, just as it does on a failure.
            retVal = _db.EseguiComando(commSQL)
            If retVal <= 0 Then
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And inTrans Then
                _db.TransCommit()
                inTrans = False
            End If


            ' On success the result is the affected row count, normally 1 for a single archive and
            ' code pair.
            Return retVal

        Catch ex As Exception

            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And inTrans Then
                _db.TransRollBack()
            End If
            Return -1

        End Try
    End Function


    ''' <summary>
    ''' Loads one job role by code. It fills the 12 exam and period pairs and the risk list, then
    ''' normalises the exam slots. Blank slots are compacted toward the end, and a medical-visit
    ''' exam is moved to slot 0. A missing row or an error yields a record reset with flagDefault.
    ''' </summary>
    Public Function Table_DitteMansioni_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Ditte_Mansioni
        Dim res As Record_Ditte_Mansioni
        Dim rec As DataAccess.cursore
        Dim commSQL As String
        Dim esame As String = ""
        Dim periodo As Short = 0

        ' NTOCLEAR is the number of exam and period column pairs read from the row. It matches the
        ' 12 slots handled by the loops below.
        Const NTOCLEAR As Integer = 12

        res = New Record_Ditte_Mansioni
        Dim posVisitaMedica As Integer = -1

        Try
            ' Reset runs before the query. If the code is not found, the compaction and reordering
            ' below still run on the default values.
            res.Reset(flagDefault)
            commSQL = "SELECT * FROM a_Ditte_Mansioni"
            commSQL = commSQL & " WHERE Archivio = " & _indiceArchivio.ToString
            commSQL = commSQL & " AND Codice = " & codice.ToString
            rec = _db.Query(commSQL)

            ' Only the current row of the cursor is read. Null columns keep the value that Reset
            ' put there.
            If rec.Eof = False Then

                If rec.Campi("Codice").IsNull = False Then
                    res.codice = rec.Campi("Codice").Valore
                End If

                If rec.Campi("Ditta").IsNull = False Then
                    res.codDitta = rec.Campi("Ditta").Valore
                End If

                If rec.Campi("Mansione").IsNull = False Then
                    res.mansione = rec.Campi("Mansione").Valore.ToString
                End If

                If rec.Campi("VoceInail").IsNull = False Then
                    res.voceInail = rec.Campi("VoceInail").Valore.ToString
                End If

                ' Columns Esame_1 through Esame_12 and Periodo_1 through Periodo_12 fill array
                ' indexes 0 through 11.
                For i As Integer = 1 To NTOCLEAR
                    If rec.Campi("Esame_" & i.ToString).IsNull = False Then
                        res.esami(i - 1) = rec.Campi("Esame_" & i.ToString).Valore.ToString
                    End If

                    If rec.Campi("Periodo_" & i.ToString).IsNull = False Then
                        res.periodi(i - 1) = rec.Campi("Periodo_" & i.ToString).Valore
                    End If
                Next i

                If rec.Campi("Commenti").IsNull = False Then
                    res.commenti = rec.Campi("Commenti").Valore.ToString
                End If

                If rec.Campi("Attivo").IsNull = False Then
                    res.attivo = rec.Campi("Attivo").Valore.ToString
                End If

                If rec.Campi("LastMod_Data").IsNull = False Then
                    res.mod_data = rec.Campi("LastMod_Data").Valore
                End If

                If rec.Campi("LastMod_User").IsNull = False Then
                    res.mod_user = rec.Campi("LastMod_User").Valore.ToString
                End If


                ' The risk list is loaded with kind "D" and this code, and only when the row
                ' exists. Otherwise it keeps its reset value.
                res.elencoRischi = Table_Rischi_Elenco_Get("D", codice, flagDefault)

            End If
            ' The cursor is closed before the in-memory processing below, which needs no more
            ' database access.
            rec.Chiudi()

            'analisi del caso in cui siano presenti esami vuoti
            For i As Integer = 11 To 0 Step -1
                ' A slot is blank if it holds either "" or "@@@@@", so records reset either way
                ' are handled. Example: exams A, "", B, "" and the rest blank. At i=1 the shift
                ' pulls B into slot 1, giving A, B followed by blanks. The period of each slot
                ' moves with its exam.
                If res.esami(i) = "" Or res.esami(i) = "@@@@@" Then
                    'i successivi record vengono a loro volta spostati 1 in su
                    'Per es. se e' vuoto il 3o posto, il 4o finisce al 3o, il 5o al 4o, ecc..
                    For j As Integer = i To 10
                        ' Later slots move up one place with their periods, so exam and period
                        ' pairs never separate.
                        res.esami(j) = res.esami(j + 1)
                        res.periodi(j) = res.periodi(j + 1)
                    Next

                    ' The freed last slot gets the same empty form Reset uses: "@@@@@" and -99
                    ' when flagDefault is True, "" and 0 otherwise.
                    If flagDefault Then
                        res.esami(11) = "@@@@@"
                        res.periodi(11) = -99
                    Else
                        res.esami(11) = ""
                        res.periodi(11) = 0
                    End If
                End If
                ' Slots are visited from the last one back, so the later exams are already
                ' compacted. A slot can still be blank here after the shift only when every later
                ' exam is blank too. The period of such a slot is then set to the matching empty
                ' value.
                If res.esami(i) = "" Or res.esami(i) = "@@@@@" Then
                    If flagDefault Then
                        res.periodi(i) = -99
                    Else
                        res.periodi(i) = 0
                    End If
                End If
            Next

            'L'esame visita medica deve essere sempre il primo del gruppo
            'Individuazione del visita
            For i As Integer = 0 To 11
                ' The first match is the exam equal, ignoring case, to the localized label from
                ' VociLingua, which falls back to "Visita medica".
                If res.esami(i).ToLower() = FunzioniLoc.systemDB.VociLingua(4061, "Visita medica").ToLower() Then
                    posVisitaMedica = i
                    Exit For
                End If

            Next
            'Se non c'e', verifica se lo salva un po' diverso...
            If posVisitaMedica < 0 Then
                For i As Integer = 0 To 11
                    ' If no exact label matches, the first exam starting with "visita" is taken.
                    ' The match ignores case and uses the current culture because no culture is
                    ' given.
                    If res.esami(i).StartsWith("visita", True, Nothing) Then
                        posVisitaMedica = i
                        Exit For
                    End If
                Next
            End If
            'se c'e', lo sposta in cima
            If posVisitaMedica > 0 Then
                ' This is a swap, not a shift. For example, with the medical visit in slot 2, the
                ' old slot 0 exam and its period move to slot 2 and the rest stay in place.
                esame = res.esami(0)
                periodo = res.periodi(0)

                res.esami(0) = res.esami(posVisitaMedica)
                res.periodi(0) = res.periodi(posVisitaMedica)

                res.esami(posVisitaMedica) = esame
                res.periodi(posVisitaMedica) = periodo
            End If

            ' The result has the compacted slots with any medical visit first. A record that is
            ' not found goes through the same steps.
            Return res

        Catch ex As Exception

            FunzioniGen.ExceptionMessage(ex)
            ' On error the caller gets a freshly reset record rather than Nothing. Only the
            ' message from ExceptionMessage tells it apart from a missing row.
            res.Reset(flagDefault)
            Return res

        End Try

    End Function

    ''' <summary>
    ''' Inserts a job role row and then its risk list, returning the new code or -1. With
    ''' flagTransazioneLoc True, both writes run in one local transaction, so a risk failure also
    ''' undoes the row.
    ''' </summary>
    Public Function Table_DitteMansioni_Insert(ByVal actRecord As Record_Ditte_Mansioni, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim commSQL As String
        Dim inTrans As Boolean = False

        Try

            'impostazione nuovo codice record
            actRecord.codice = GetNewCodice("a_Ditte_Mansioni")
            If actRecord.codice < 0 Then
                Table_DitteMansioni_Insert = -1
                Exit Function
            End If

            ' This is a positional INSERT of 33 values: archive, code, company, job role, voce
            ' INAIL, 12 exam and period pairs, comments, active flag, modification date and
            ' modification user.
            commSQL = "INSERT INTO a_Ditte_Mansioni VALUES ("

            ' --- tic ---
            commSQL = commSQL & _indiceArchivio.ToString & ","

            '--- codice---
            commSQL = commSQL & actRecord.codice.ToString & ","

            '--- codice ditta
            commSQL = commSQL & actRecord.codDitta.ToString & ","

            '--- mansione ---
            If actRecord.mansione = "@@@@@" Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.mansione) & "',"
            End If

            '--- voce inail ---
            If actRecord.voceInail = "@@@@@" Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.voceInail) & "',"
            End If

            '--- esame e periodo ---
            For i As Integer = 0 To 11
                ' Each pass writes an exam followed by its period. The table must therefore
                ' interleave Esame_n and Periodo_n in that order.
                If actRecord.esami(i) = "@@@@@" Then
                    commSQL = commSQL & "Null,"
                Else
                    commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.esami(i)) & "',"
                End If

                ' A period of -99 is written as Null, the same marker that Reset(True) and the
                ' compaction step use for an empty period.
                If actRecord.periodi(i) = -99 Then
                    commSQL = commSQL & "Null,"
                Else
                    commSQL = commSQL & actRecord.periodi(i).ToString & ","
                End If
            Next

            '--- commenti ---
            If actRecord.commenti = "@@@@@" Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If

            '--- flag aziende attive? --
            commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.attivo) & "',"

            '--- data modifica --
            If actRecord.mod_data = #1/1/1900# Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            '--- utente modifica --
            If actRecord.mod_user = "@@@@@" Then
                commSQL = commSQL & "Null)"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.mod_user) & "')"
            End If

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                inTrans = True
            End If

            If _db.EseguiComando(commSQL) <= 0 Then
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If
                Return -1
            End If

            'E' stato inserito il record in questione. Procediamo con i rischi
            If Table_Rischi_Elenco_Insert("D", actRecord.codice, actRecord.elencoRischi, False) <> 1 Then
                ' The risk list must report exactly 1. Anything else rolls back the local
                ' transaction, including the row just inserted. Without a local transaction, the
                ' inserted row stays and the caller's own transaction decides its fate.
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If

                Return -1
            End If

            If flagTransazioneLoc And inTrans Then
                _db.TransCommit()
                inTrans = False
            End If

            ' The new code is returned only after both the row and its risk list were written.
            Return actRecord.codice

        Catch ex As Exception

            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And inTrans Then
                _db.TransRollBack()
            End If
            Return -1

        End Try
    End Function

    ''' <summary>
    ''' Updates one job role row by archive and code, then saves its risk list again. It returns the
    ''' affected row count or -1.
    ''' </summary>
    Public Function Table_DitteMansioni_Update(ByVal actRecord As Record_Ditte_Mansioni, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim commSQL As String
        Dim retVal As Integer = -1
        Dim inTrans As Boolean = False

        Try

            '--- controllo integrita' dati
            If actRecord.DatiValidi(False) = False Then
                ' Validation happens before any SQL is built or any transaction is started, so a
                ' failed check leaves nothing to roll back.
                Return -1
            End If

            commSQL = "UPDATE a_Ditte_Mansioni SET"

            '--- codice ditta --
            If actRecord.codDitta = -99 Then
                commSQL = commSQL & " Ditta = Null,"
            Else
                commSQL = commSQL & " Ditta = " & actRecord.codDitta.ToString & ","
            End If

            '--- mansione --
            If actRecord.mansione = "@@@@@" Then
                commSQL = commSQL & " Mansione = Null,"
            Else
                commSQL = commSQL & " Mansione = '" & FunzioniGen.TogliApici(actRecord.mansione) & "',"
            End If

            '--- voce inail --
            If actRecord.voceInail = "@@@@@" Then
                commSQL = commSQL & " VoceInail = Null,"
            Else
                commSQL = commSQL & " VoceInail = '" & FunzioniGen.TogliApici(actRecord.voceInail) & "',"
            End If

            '--- esame e periodo ---
            For i As Integer = 0 To 11
                ' The pairs are written as Esame_(i+1) and Periodo_(i+1). The slot order in the
                ' record, including any reordering done on read, is what gets stored.
                If actRecord.esami(i) = "@@@@@" Then
                    commSQL = commSQL & " Esame_" & (i + 1).ToString & " = Null,"
                Else
                    commSQL = commSQL & " Esame_" & (i + 1).ToString & " = '" & FunzioniGen.TogliApici(actRecord.esami(i)) & "',"
                End If

                If actRecord.periodi(i) = -99 Then
                    commSQL = commSQL & " Periodo_" & (i + 1).ToString & " = Null,"
                Else
                    commSQL = commSQL & " Periodo_" & (i + 1).ToString & " = " & actRecord.periodi(i).ToString & ","
                End If
            Next

            '--- commenti ---
            If actRecord.commenti = "@@@@@" Then
                commSQL = commSQL & " Commenti = Null,"
            Else
                commSQL = commSQL & " Commenti = '" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If


            '--- flag aziende attive? --
            If actRecord.attivo = "@@@@@" Then
                ' As in the group update, an empty active flag is saved as 'N'.
                commSQL = commSQL & " Attivo = 'N',"
            Else
                commSQL = commSQL & " Attivo = '" & FunzioniGen.TogliApici(actRecord.attivo) & "',"
            End If

            '--- data modifica --
            If actRecord.mod_data = #1/1/1900# Then
                commSQL = commSQL & " LastMod_Data = Null,"
            Else
                commSQL = commSQL & " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            '--- utente modifica --
            If actRecord.mod_user = "@@@@@" Then
                commSQL = commSQL & " LastMod_User = Null"
            Else
                commSQL = commSQL & " LastMod_User = '" & FunzioniGen.TogliApici(actRecord.mod_user) & "'"
            End If

            '--- condizioni di selezione ---
            commSQL = commSQL & " WHERE Archivio = " & _indiceArchivio.ToString
            commSQL = commSQL & " AND Codice = " & actRecord.codice.ToString

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                inTrans = True
            End If

            ' Zero affected rows (no matching archive and code) returns -1 without touching the
            ' risk list.
            retVal = _db.EseguiComando(commSQL)
            If retVal <= 0 Then
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If
                Return -1
            End If

            ' The risk list is written with the same kind "D" and code used when reading. A result
            ' other than 1 undoes the row update when a local transaction is open.
            If Table_Rischi_Elenco_Insert("D", actRecord.codice, actRecord.elencoRischi, False) <> 1 Then
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If

                Return -1
            End If

            If flagTransazioneLoc And inTrans Then
                _db.TransCommit()
                inTrans = False
            End If

            ' The value returned is the row count of the main UPDATE, not the result of the
            ' risk-list call.
            Return retVal


        Catch ex As Exception

            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And inTrans Then
                _db.TransRollBack()
            End If
            Return -1

        End Try
    End Function


    ''' <summary>
    ''' Loads one note by archive and code. Null columns keep the values from Reset(flagDefault),
    ''' and a missing row returns the reset record.
    ''' </summary>
    Public Function Table_DitteNote_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Ditte_Note
        Dim res As Record_Ditte_Note
        Dim rec As DataAccess.cursore
        Dim commSQL As String

        res = New Record_Ditte_Note

        Try
            ' Reset comes first so that both the not-found path and the error path return the same
            ' default shape.
            res.Reset(flagDefault)
            commSQL = "SELECT * FROM a_Ditte_Note"
            commSQL = commSQL & " WHERE Archivio = " & _indiceArchivio.ToString
            commSQL = commSQL & " AND Codice = " & codice.ToString

            rec = _db.Query(commSQL)

            ' Only the first matching row is read. The code, company, text, active flag and
            ' modification data are copied when they are not Null.
            If rec.Eof = False Then

                If rec.Campi("Codice").IsNull = False Then
                    res.codice = rec.Campi("Codice").Valore
                End If

                If rec.Campi("Ditta").IsNull = False Then
                    res.codDitta = rec.Campi("Ditta").Valore
                End If

                If rec.Campi("Testo").IsNull = False Then
                    res.testo = rec.Campi("Testo").Valore.ToString
                End If

                If rec.Campi("Attivo").IsNull = False Then
                    res.attivo = rec.Campi("Attivo").Valore.ToString
                End If

                If rec.Campi("LastMod_Data").IsNull = False Then
                    res.mod_data = rec.Campi("LastMod_Data").Valore
                End If

                If rec.Campi("LastMod_User").IsNull = False Then
                    res.mod_user = rec.Campi("LastMod_User").Valore.ToString
                End If

            End If
            ' On success the cursor is closed before returning.
            rec.Chiudi()
            Return res

        Catch ex As Exception

            FunzioniGen.ExceptionMessage(ex)
            res.Reset(flagDefault)
            ' Errors are reported and then hidden behind a reset record, so callers cannot rely on
            ' the result to detect a failure.
            Return res

        End Try

    End Function

    ''' <summary>
    ''' Inserts a note with a new code from GetNewCodice and returns that code, or -1. It has the
    ''' same optional local transaction as the other inserts.
    ''' </summary>
    Public Function Table_DitteNote_Insert(ByVal actRecord As Record_Ditte_Note, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim commSQL As String
        Dim inTrans As Boolean = False

        Try

            'impostazione nuovo codice record
            actRecord.codice = GetNewCodice("a_Ditte_Note")
            If actRecord.codice < 0 Then
                Table_DitteNote_Insert = -1
                Exit Function
            End If

            ' This is a positional INSERT of 7 values: archive, code, company, text, active flag,
            ' modification date and modification user.
            commSQL = "INSERT INTO a_Ditte_Note VALUES ("

            ' --- tic ---
            commSQL = commSQL & _indiceArchivio.ToString & ","

            '--- codice---
            commSQL = commSQL & actRecord.codice.ToString & ","

            '--- codice ditta
            commSQL = commSQL & actRecord.codDitta.ToString & ","

            '--- testo ---
            If actRecord.testo = "@@@@@" Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.testo) & "',"
            End If

            '--- flag aziende attive? --
            commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.attivo) & "',"

            '--- data modifica --
            If actRecord.mod_data = #1/1/1900# Then
                commSQL = commSQL & "Null,"
            Else
                commSQL = commSQL & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            '--- utente modifica --
            If actRecord.mod_user = "@@@@@" Then
                commSQL = commSQL & "Null)"
            Else
                commSQL = commSQL & "'" & FunzioniGen.TogliApici(actRecord.mod_user) & "')"
            End If

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                inTrans = True
            End If

            If _db.EseguiComando(commSQL) <= 0 Then
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And inTrans Then
                _db.TransCommit()
                inTrans = False
            End If


            ' The caller receives the newly assigned note code.
            Return actRecord.codice

        Catch ex As Exception

            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And inTrans Then
                _db.TransRollBack()
            End If
            Return -1

        End Try
    End Function

    ''' <summary>
    ''' Rewrites the company, text, active flag and modification fields of one note row, matched by
    ''' archive and code. It returns the affected row count or -1.
    ''' </summary>
    Public Function Table_DitteNote_Update(ByVal actRecord As Record_Ditte_Note, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim commSQL As String
        Dim retVal As Integer = -1
        Dim inTrans As Boolean = False

        Try

            '--- controllo integrita' dati
            If actRecord.DatiValidi(False) = False Then
                ' A record that fails DatiValidi(False) is rejected before any SQL or transaction
                ' work.
                Return -1
            End If

            commSQL = "UPDATE a_Ditte_Note SET"

            '--- codice ditta --
            If actRecord.codDitta = -99 Then
                commSQL = commSQL & " Ditta = Null,"
            Else
                commSQL = commSQL & " Ditta = " & actRecord.codDitta.ToString & ","
            End If

            '--- testo --
            If actRecord.testo = "@@@@@" Then
                commSQL = commSQL & " Testo = Null,"
            Else
                commSQL = commSQL & " Testo = '" & FunzioniGen.TogliApici(actRecord.testo) & "',"
            End If

            '--- flag aziende attive? --
            If actRecord.attivo = "@@@@@" Then
                ' An empty active flag is saved as 'N', the same rule used in the other updates.
                commSQL = commSQL & " Attivo = 'N',"
            Else
                commSQL = commSQL & " Attivo = '" & FunzioniGen.TogliApici(actRecord.attivo) & "',"
            End If

            '--- data modifica --
            If actRecord.mod_data = #1/1/1900# Then
                commSQL = commSQL & " LastMod_Data = Null,"
            Else
                commSQL = commSQL & " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            '--- utente modifica --
            If actRecord.mod_user = "@@@@@" Then
                commSQL = commSQL & " LastMod_User = Null"
            Else
                commSQL = commSQL & " LastMod_User = '" & FunzioniGen.TogliApici(actRecord.mod_user) & "'"
            End If

            '--- condizioni di selezione ---
            commSQL = commSQL & " WHERE Archivio = " & _indiceArchivio.ToString
            commSQL = commSQL & " AND Codice = " & actRecord.codice.ToString

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                inTrans = True
            End If

            ' The affected row count decides the outcome. Zero means no note has this archive and
            ' code, and the method then returns -1.
            retVal = _db.EseguiComando(commSQL)
            If retVal <= 0 Then
                If flagTransazioneLoc And inTrans Then
                    _db.TransRollBack()
                    inTrans = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And inTrans Then
                _db.TransCommit()
                inTrans = False
            End If

            ' On success the number of updated rows is returned, after any local transaction has
            ' been committed.
            Return retVal

        Catch ex As Exception

            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And inTrans Then
                _db.TransRollBack()
            End If
            Return -1

        End Try
    End Function

End Class
