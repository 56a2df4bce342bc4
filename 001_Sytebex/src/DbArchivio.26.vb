' Reads and inserts rows of three worker-related tables (a_Lav_AccertRichiesti, a_Lav_Allegati,
' a_Lav_Anagrafica), always scoped to the current archive through _indiceArchivio. Each Get method
' builds a SELECT keyed on archive and Codice, starts from a record prepared by
' Reset(flagDefault), and copies over only the columns that are not null. Each Insert method takes
' a fresh Codice from GetNewCodice and builds a positional INSERT in which "@@@@@" strings and
' #1/1/1900# dates become SQL Null. When flagTransazioneLoc is True, the write runs inside a
' transaction that the method itself begins, commits or rolls back. Table_LavAnagrafica_Insert can
' also create the parent worker through Table_Lav_Insert and then calls AggiornaLavoratore, all
' within that same local transaction.
Partial Public Class DbArchivio

    '
    ' Tabella a_Lav_AccertRichiesti
    '
    Public Function Table_LavAccertRichiesti_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_AccertRichiesti
        Try
            Dim cursore As DataAccess.cursore
            ' The record is reset before the query, so whatever Reset(flagDefault) sets is what
            ' the caller gets back for a missing row or for any null column.
            Dim actRecord As Record_Lav_AccertRichiesti = New Record_Lav_AccertRichiesti

            actRecord.Reset(flagDefault)

            ' The key is the pair (Archivio, Codice), so the same Codice in another archive is
            ' never matched; both parts are integers turned into text and concatenated directly.
            Dim sql As String = "SELECT * FROM a_Lav_AccertRichiesti"
            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
            sql &= " AND Codice = " & codice.ToString

            cursore = _db.Query(sql)

            ' Only the current row is read. If no row matches, the reset record comes back
            ' unchanged, so the caller cannot tell "not found" from a record that holds only
            ' default values.
            If cursore.Eof = False Then
                ' Each assignment is guarded by IsNull, so a null column keeps the Reset value
                ' instead of raising an error in CInt, CDate or ToString.
                If cursore.Campi("Codice").IsNull = False Then actRecord.codice = CInt(cursore.Campi("Codice").Valore)
                If cursore.Campi("Lavoratore").IsNull = False Then actRecord.codLav = CInt(cursore.Campi("Lavoratore").Valore)
                If cursore.Campi("Scadenza").IsNull = False Then actRecord.scadenza = CDate(cursore.Campi("Scadenza").Valore)
                If cursore.Campi("Tipo").IsNull = False Then actRecord.tipo = cursore.Campi("Tipo").Valore.ToString
                If cursore.Campi("Commenti").IsNull = False Then actRecord.commenti = cursore.Campi("Commenti").Valore.ToString
                If cursore.Campi("Attivo").IsNull = False Then actRecord.attivo = cursore.Campi("Attivo").Valore.ToString
                If cursore.Campi("LastMod_Data").IsNull = False Then actRecord.mod_data = CDate(cursore.Campi("LastMod_Data").Valore)
                If cursore.Campi("LastMod_User").IsNull = False Then actRecord.mod_user = cursore.Campi("LastMod_User").Valore.ToString
            End If
            ' The cursor is closed only on this normal path, after all fields have been copied.
            cursore.Chiudi()

            Return actRecord

        Catch ex As Exception
            ExceptionMessage(ex)
            ' On an exception the caller gets a newly constructed record on which Reset was not
            ' called, so its fields are in the constructor's state, not the flagDefault state.
            Return New Record_Lav_AccertRichiesti
        End Try
    End Function

    ' Ritorna il codice del record inserito (<=0 in caso di errore)
    Public Function Table_LavAccertRichiesti_Insert(ByVal actRecord As Record_Lav_AccertRichiesti, _
                                                    Optional ByVal flagTransazioneLoc As Boolean = False _
                                                    ) As Integer
        Dim sql As String
        ' flagTrans records whether this call actually opened a transaction, so that commit and
        ' rollback act only on a transaction begun here.
        Dim flagTrans As Boolean = False

        Try
            ' Ottiene il nuovo codice disponibile
            actRecord.codice = GetNewCodice("a_Lav_AccertRichiesti")
            ' Only a negative code stops the insert; zero and positive codes go ahead. This check
            ' runs before any transaction is opened, so nothing needs rolling back.
            If actRecord.codice < 0 Then Return -1

            ' The VALUES list has no column names, so the order of the appended values must match
            ' the table's column order: Archivio, Codice, Lavoratore, then the data columns,
            ' ending with LastMod_Data and LastMod_User.
            sql = "INSERT INTO a_Lav_AccertRichiesti VALUES ("
            sql &= _indiceArchivio.ToString & ","
            sql &= actRecord.codice.ToString & ","
            sql &= actRecord.codLav.ToString & ","

            ' #1/1/1900# acts as the "no date" marker. For example, a record whose scadenza was
            ' never set to another date writes Null instead of a 1900 date.
            If actRecord.scadenza = #1/1/1900# Then
                sql &= "Null" & ","
            Else
                sql &= _db.ScriviData(actRecord.scadenza.ToString) & ","
            End If

            ' Text fields equal to "@@@@@" are written as Null. Every other value, including an
            ' empty string, goes through TogliApici and is wrapped in single quotes.
            If actRecord.tipo = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.tipo) & "',"
            End If

            If actRecord.commenti = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.commenti) & "',"
            End If

            ' attivo has no Null branch and is always written as a quoted string.
            sql &= "'" & TogliApici(actRecord.attivo) & "',"

            If actRecord.mod_data = #1/1/1900# Then
                sql &= "Null" & ","
            Else
                sql &= _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            If actRecord.mod_user = "@@@@@" Then
                ' The last value closes the VALUES parenthesis instead of adding a comma, so any
                ' column added after LastMod_User would have to move this ")".
                sql &= "Null" & ")"
            Else
                sql &= "'" & TogliApici(actRecord.mod_user) & "')"
            End If

            ' The transaction starts only after the SQL text is fully built, so failures while
            ' building it never leave a transaction open.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If

            ' A result of zero or less from EseguiComando counts as failure; the method rolls back
            ' only if it opened the transaction itself and then returns -1.
            If _db.EseguiComando(sql) <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            ' The commit happens only when this call began the transaction. When
            ' flagTransazioneLoc is False, no commit or rollback is issued here.
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            ' The caller's record object also carries the new code, because codice was assigned on
            ' actRecord before the INSERT.
            Return actRecord.codice

        Catch ex As Exception
            ExceptionMessage(ex)
            ' flagTrans is True here only if the exception came after TransBegin and before commit
            ' or rollback, which prevents rolling back a transaction that was never opened or has
            ' already ended.
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()

            Return -1
        End Try
    End Function

    '
    ' Tabella a_Lav_Allegati
    '
    Public Function Table_LavAllegati_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_Allegati
        Try
            Dim cursore As DataAccess.cursore
            Dim actRecord As Record_Lav_Allegati = New Record_Lav_Allegati

            ' Fields for which the row holds null keep the values from Reset(flagDefault).
            actRecord.Reset(flagDefault)

            Dim sql As String = "SELECT * FROM a_Lav_Allegati"
            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
            sql &= " AND Codice = " & codice.ToString

            ' The query is restricted to the current archive. With no matching row, the reset
            ' record is returned without changes.
            cursore = _db.Query(sql)

            If cursore.Eof = False Then
                If cursore.Campi("Codice").IsNull = False Then actRecord.codice = CInt(cursore.Campi("Codice").Valore)
                If cursore.Campi("Lavoratore").IsNull = False Then actRecord.codLav = CInt(cursore.Campi("Lavoratore").Valore)
                If cursore.Campi("Descrizione").IsNull = False Then actRecord.descrizione = cursore.Campi("Descrizione").Valore.ToString
                If cursore.Campi("File").IsNull = False Then actRecord.nomeFile = cursore.Campi("File").Valore.ToString
                If cursore.Campi("Commenti").IsNull = False Then actRecord.commenti = cursore.Campi("Commenti").Valore.ToString
                If cursore.Campi("Attivo").IsNull = False Then actRecord.attivo = cursore.Campi("Attivo").Valore.ToString
                If cursore.Campi("LastMod_Data").IsNull = False Then actRecord.mod_data = CDate(cursore.Campi("LastMod_Data").Valore)
                If cursore.Campi("LastMod_User").IsNull = False Then actRecord.mod_user = cursore.Campi("LastMod_User").Valore.ToString
            End If
            ' Closed only after every column has been read into actRecord.
            cursore.Chiudi()

            Return actRecord

        Catch ex As Exception
            ExceptionMessage(ex)
            ' The fallback record skips Reset, unlike the normal path.
            Return New Record_Lav_Allegati
        End Try
    End Function

    ' Ritorna il codice del record inserito (<=0 in caso di errore)
    Public Function Table_LavAllegati_Insert(ByVal actRecord As Record_Lav_Allegati, _
                                             Optional ByVal flagTransazioneLoc As Boolean = False _
                                             ) As Integer
        Dim sql As String
        Dim flagTrans As Boolean = False

        Try
            ' Ottiene il nuovo codice disponibile
            actRecord.codice = GetNewCodice("a_Lav_Allegati")
            ' A negative code aborts the insert before any SQL is built or any transaction is
            ' opened.
            If actRecord.codice < 0 Then Return -1

            ' The positional values follow this order: Archivio, Codice, Lavoratore, Descrizione,
            ' File, Commenti, Attivo, LastMod_Data, LastMod_User. The File column receives
            ' nomeFile.
            sql = "INSERT INTO a_Lav_Allegati VALUES ("
            sql &= _indiceArchivio.ToString & ","
            sql &= actRecord.codice.ToString & ","
            sql &= actRecord.codLav.ToString & ","

            If actRecord.descrizione = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.descrizione) & "',"
            End If

            If actRecord.nomeFile = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.nomeFile) & "',"
            End If

            If actRecord.commenti = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.commenti) & "',"
            End If

            ' attivo is always quoted text and never Null.
            sql &= "'" & TogliApici(actRecord.attivo) & "',"

            If actRecord.mod_data = #1/1/1900# Then
                sql &= "Null" & ","
            Else
                sql &= _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            If actRecord.mod_user = "@@@@@" Then
                sql &= "Null" & ")"
            Else
                sql &= "'" & TogliApici(actRecord.mod_user) & "')"
            End If

            ' Same transaction rules as the other inserts: open only on request, and track with
            ' flagTrans that this call owns it.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If

            ' Any result of zero or less is a failure, and the method returns -1 rather than the
            ' new code.
            If _db.EseguiComando(sql) <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return actRecord.codice

        Catch ex As Exception
            ExceptionMessage(ex)
            ' The rollback happens only if the exception came while this call's own transaction
            ' was still open.
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()

            Return -1
        End Try
    End Function

    '
    ' Tabella a_Lav_Anagrafica
    '
    Public Function Table_LavAnagrafica_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_Anagrafica
        Try
            Dim cursore As DataAccess.cursore
            Dim actRecord As Record_Lav_Anagrafica = New Record_Lav_Anagrafica

            ' Reset first, so missing rows and null columns fall back to the flagDefault values.
            actRecord.Reset(flagDefault)

            Dim sql As String = "SELECT * FROM a_Lav_Anagrafica"
            sql &= " WHERE Archivio = " & _indiceArchivio.ToString
            sql &= " AND Codice = " & codice.ToString

            cursore = _db.Query(sql)

            ' Only the current row is read. Date columns go through CDate and text columns through
            ' ToString, each only when not null.
            If cursore.Eof = False Then
                If cursore.Campi("Codice").IsNull = False Then actRecord.codice = CInt(cursore.Campi("Codice").Valore)
                If cursore.Campi("Lavoratore").IsNull = False Then actRecord.codLav = CInt(cursore.Campi("Lavoratore").Valore)
                If cursore.Campi("CF").IsNull = False Then actRecord.cf = cursore.Campi("CF").Valore.ToString
                If cursore.Campi("Nome").IsNull = False Then actRecord.nome = cursore.Campi("Nome").Valore.ToString
                If cursore.Campi("Sesso").IsNull = False Then actRecord.sesso = cursore.Campi("Sesso").Valore.ToString
                If cursore.Campi("Nato_Data").IsNull = False Then actRecord.n_data = CDate(cursore.Campi("Nato_Data").Valore)
                If cursore.Campi("Nato_Comune").IsNull = False Then actRecord.n_comune = cursore.Campi("Nato_Comune").Valore.ToString
                If cursore.Campi("Nato_Prov").IsNull = False Then actRecord.n_prov = cursore.Campi("Nato_Prov").Valore.ToString
                If cursore.Campi("Nato_Stato").IsNull = False Then actRecord.n_stato = cursore.Campi("Nato_Stato").Valore.ToString
                If cursore.Campi("Nazionalita").IsNull = False Then actRecord.nazionalita = cursore.Campi("Nazionalita").Valore.ToString
                If cursore.Campi("Recapito").IsNull = False Then actRecord.recapito = cursore.Campi("Recapito").Valore.ToString
                If cursore.Campi("Email").IsNull = False Then actRecord.email = cursore.Campi("Email").Valore.ToString
                If cursore.Campi("Res_Indirizzo").IsNull = False Then actRecord.res_indirizzo = cursore.Campi("Res_Indirizzo").Valore.ToString
                If cursore.Campi("Res_Comune").IsNull = False Then actRecord.res_comune = cursore.Campi("Res_Comune").Valore.ToString
                If cursore.Campi("Res_Provincia").IsNull = False Then actRecord.res_provincia = cursore.Campi("Res_Provincia").Valore.ToString
                If cursore.Campi("Res_CAP").IsNull = False Then actRecord.res_cap = cursore.Campi("Res_CAP").Valore.ToString
                If cursore.Campi("Res_Telefono").IsNull = False Then actRecord.res_telefono = cursore.Campi("Res_Telefono").Valore.ToString
                If cursore.Campi("DataAssunzione").IsNull = False Then actRecord.dataAssunzione = CDate(cursore.Campi("DataAssunzione").Valore)
                If cursore.Campi("Matricola").IsNull = False Then actRecord.matricola = cursore.Campi("Matricola").Valore.ToString
                If cursore.Campi("Med_Nome").IsNull = False Then actRecord.med_nome = cursore.Campi("Med_Nome").Valore.ToString
                If cursore.Campi("Med_Indirizzo").IsNull = False Then actRecord.med_indirizzo = cursore.Campi("Med_Indirizzo").Valore.ToString
                If cursore.Campi("Med_Telefono").IsNull = False Then actRecord.med_telefono = cursore.Campi("Med_Telefono").Valore.ToString
                If cursore.Campi("Med_Email").IsNull = False Then actRecord.med_email = cursore.Campi("Med_Email").Valore.ToString
                If cursore.Campi("Med_CF").IsNull = False Then actRecord.med_cf = cursore.Campi("Med_CF").Valore.ToString
                If cursore.Campi("Commenti").IsNull = False Then actRecord.commenti = cursore.Campi("Commenti").Valore.ToString
                If cursore.Campi("Attivo").IsNull = False Then actRecord.attivo = cursore.Campi("Attivo").Valore.ToString
                If cursore.Campi("LastMod_Data").IsNull = False Then actRecord.mod_data = CDate(cursore.Campi("LastMod_Data").Valore)
                If cursore.Campi("LastMod_User").IsNull = False Then actRecord.mod_user = cursore.Campi("LastMod_User").Valore.ToString
            End If
            ' The cursor is released only after all the columns have been copied.
            cursore.Chiudi()

            Return actRecord

        Catch ex As Exception
            ExceptionMessage(ex)
            ' On an exception a bare new record is returned, without Reset(flagDefault).
            Return New Record_Lav_Anagrafica
        End Try
    End Function

    ' Ritorna il codice del record inserito (<=0 in caso di errore)
    Public Function Table_LavAnagrafica_Insert(ByVal actRecord As Record_Lav_Anagrafica, _
                                               Optional ByVal flagTransazioneLoc As Boolean = False, _
                                               Optional ByVal flagAggiornaControllo As Boolean = True _
                                               ) As Integer
        Dim sql As String
        Dim flagTrans As Boolean = False

        ' risIns receives the code returned by Table_Lav_Insert when a new worker has to be
        ' created first.
        Dim risIns As Integer = 0

        Try
            ' Se actRecord.codLav = 0 vuol dire che è un nuovo lavoratore
            If actRecord.codLav = 0 Then
                ' When codLav is 0, a worker record is built from the shared personal fields, and
                ' the anagrafica row is then linked to it.
                Dim rec As Record_Lav = New Record_Lav
                ' Reset(True) gives the worker its defaults; a field is overwritten only when the
                ' source value is not the "@@@@@" or #1/1/1900# marker.
                rec.Reset(True)
                If actRecord.cf <> "@@@@@" Then rec.cf = actRecord.cf
                If actRecord.nome <> "@@@@@" Then rec.nome = actRecord.nome
                ' sesso and attivo are copied even when they hold a marker value, matching the
                ' INSERT below, which always quotes them.
                rec.sesso = actRecord.sesso
                If actRecord.n_data <> #1/1/1900# Then rec.n_data = actRecord.n_data
                rec.attivo = actRecord.attivo
                If actRecord.mod_data <> #1/1/1900# Then rec.mod_data = actRecord.mod_data
                If actRecord.mod_user <> "@@@@@" Then rec.mod_user = actRecord.mod_user

                ' Verifica la validità dei dati
                If rec.DatiValidi(True, False) = False Then Return -1

                ' The transaction opens before the worker insert, so a later failure rolls back
                ' the new worker together with its anagrafica row. If DatiValidi fails, the method
                ' returns -1 before any transaction is opened.
                If flagTransazioneLoc Then
                    _db.TransBegin(False)
                    flagTrans = True
                End If

                ' For example, if Table_Lav_Insert returns 57, codLav becomes 57 and the
                ' anagrafica row below is written with Lavoratore = 57. A result of 0 or less
                ' aborts the method with -1.
                risIns = Table_Lav_Insert(rec, False)
                If risIns <= 0 Then
                    If flagTransazioneLoc And flagTrans Then
                        _db.TransRollBack()
                        flagTrans = False
                    End If
                    Return -1
                Else
                    actRecord.codLav = risIns
                End If
            End If

            ' Ottiene il nuovo codice disponibile
            actRecord.codice = GetNewCodice("a_Lav_Anagrafica")
            ' Failing to get a code after a worker was inserted rolls back that worker too, but
            ' only inside the local transaction.
            If actRecord.codice < 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            ' Values follow the table's column order, from Archivio, Codice and Lavoratore through
            ' the personal, residence, employment and Med_ fields, ending with Commenti, Attivo,
            ' LastMod_Data and LastMod_User.
            sql = "INSERT INTO a_Lav_Anagrafica VALUES ("
            sql &= _indiceArchivio.ToString & ","
            sql &= actRecord.codice.ToString & ","
            sql &= actRecord.codLav.ToString & ","

            If actRecord.cf = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.cf) & "',"
            End If

            If actRecord.nome = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.nome) & "',"
            End If

            ' sesso has no Null branch and is always sent as quoted text.
            sql &= "'" & TogliApici(actRecord.sesso) & "',"

            If actRecord.n_data = #1/1/1900# Then
                sql &= "Null" & ","
            Else
                sql &= _db.ScriviData(actRecord.n_data.ToString) & ","
            End If

            If actRecord.n_comune = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.n_comune) & "',"
            End If

            If actRecord.n_prov = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.n_prov) & "',"
            End If

            If actRecord.n_stato = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.n_stato) & "',"
            End If

            If actRecord.nazionalita = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.nazionalita) & "',"
            End If

            If actRecord.recapito = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.recapito) & "',"
            End If

            If actRecord.email = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.email) & "',"
            End If

            If actRecord.res_indirizzo = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.res_indirizzo) & "',"
            End If

            If actRecord.res_comune = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.res_comune) & "',"
            End If

            If actRecord.res_provincia = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.res_provincia) & "',"
            End If

            If actRecord.res_cap = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.res_cap) & "',"
            End If

            If actRecord.res_telefono = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.res_telefono) & "',"
            End If

            ' dataAssunzione uses the same #1/1/1900# marker as the other dates, so that date
            ' itself can never be stored.
            If actRecord.dataAssunzione = #1/1/1900# Then
                sql &= "Null" & ","
            Else
                sql &= _db.ScriviData(actRecord.dataAssunzione.ToString) & ","
            End If

            If actRecord.matricola = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.matricola) & "',"
            End If

            If actRecord.med_nome = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.med_nome) & "',"
            End If

            If actRecord.med_indirizzo = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.med_indirizzo) & "',"
            End If

            If actRecord.med_telefono = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.med_telefono) & "',"
            End If

            If actRecord.med_email = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.med_email) & "',"
            End If

            If actRecord.med_cf = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.med_cf) & "',"
            End If

            If actRecord.commenti = "@@@@@" Then
                sql &= "Null" & ","
            Else
                sql &= "'" & TogliApici(actRecord.commenti) & "',"
            End If

            ' attivo is always written quoted.
            sql &= "'" & TogliApici(actRecord.attivo) & "',"

            If actRecord.mod_data = #1/1/1900# Then
                sql &= "Null" & ","
            Else
                sql &= _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If

            If actRecord.mod_user = "@@@@@" Then
                sql &= "Null" & ")"
            Else
                sql &= "'" & TogliApici(actRecord.mod_user) & "')"
            End If

            ' The flagTrans = False test stops a second TransBegin when the new-worker branch
            ' already opened the transaction. For an existing worker, such as codLav = 12, the
            ' transaction opens here instead.
            If flagTransazioneLoc And flagTrans = False Then
                _db.TransBegin(False)
                flagTrans = True
            End If

            ' A failed INSERT rolls back everything done under this call's transaction, including
            ' a worker created above.
            If _db.EseguiComando(sql) <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            ' Aggiorna la data di ultima modifica del lavoratore
            If AggiornaLavoratore(actRecord.codLav, False, flagAggiornaControllo) < 0 Then
                ' AggiornaLavoratore runs only after the row is written. A negative result undoes
                ' the insert, and any new worker, when the transaction is local.
                ' flagAggiornaControllo is passed through unchanged.
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            ' A single commit covers the worker insert, the anagrafica insert and the worker
            ' update together.
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return actRecord.codice

        Catch ex As Exception
            ExceptionMessage(ex)
            ' The rollback covers whichever steps had already run under the local transaction when
            ' the exception was raised.
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()

            Return -1
        End Try
    End Function

End Class
