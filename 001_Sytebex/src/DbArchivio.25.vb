Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class DbArchivio


#Region "Table_DitteSopralluoghi"

    ''' <summary>
    ''' Reads one visit row of a_Ditte_Sopralluoghi into a Record_Ditte_Sopralluoghi. The row is
    ''' chosen by the current archive index and the given code. Reset(flagDefault) sets the starting
    ''' values first, then each non-null column overwrites its field, and null columns keep the
    ''' reset value. A missing row and a caught exception both return the reset record, so the
    ''' return value alone does not tell them apart.
    ''' </summary>
    Public Function Table_DitteSopralluoghi_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Ditte_Sopralluoghi

        Dim actRecordMem As Record_Ditte_Sopralluoghi = Nothing

        Dim cmdSQL As String
        Dim dbLocRec As DataAccess.cursore = Nothing
        Dim item As Integer

        Try
            ' Reset runs before the query so every field has a value even when no row is found or
            ' a column is null.
            actRecordMem.Reset(flagDefault)

            ' preparo sql
            cmdSQL = "SELECT * FROM a_Ditte_Sopralluoghi"
            ' Both Archivio and Codice filter the row, so a code is looked up only inside the
            ' current archive.
            cmdSQL &= " WHERE Archivio = " & _indiceArchivio.ToString
            cmdSQL &= " AND Codice = " & codice.ToString


            ' apro il recordset
            dbLocRec = _db.Query(cmdSQL)

            ' Only the current row of the cursor is read. With no matching row this block is
            ' skipped and the reset record is returned unchanged.
            If Not dbLocRec.Eof Then

                ' carico nel record tutti i campi della tabella
                With dbLocRec
                    ' A column is copied only when it is not null. A value that CInt or CDate
                    ' cannot convert raises an exception that ends in the Catch block.
                    If Not .Campi("Codice").IsNull Then : actRecordMem.codice = CInt(.Campi("Codice").Valore) : End If
                    If Not .Campi("Ditta").IsNull Then : actRecordMem.codDitta = CInt(.Campi("Ditta").Valore) : End If
                    If Not .Campi("DataVisita").IsNull Then : actRecordMem.dataVisita = CDate(.Campi("DataVisita").Valore) : End If
                    If Not .Campi("UnitaProd").IsNull Then : actRecordMem.unitaProd = .Campi("UnitaProd").Valore.ToString : End If
                    If Not .Campi("Durata").IsNull Then : actRecordMem.durata = CInt(.Campi("Durata").Valore) : End If
                    If Not .Campi("Accompagnato").IsNull Then : actRecordMem.accompagnato = .Campi("Accompagnato").Valore.ToString : End If

                    ' One-based columns map to zero-based slots. For item = 1, Reparto_1 and
                    ' Osserva_1 go to reparto(0) and osserva(0); for item = 6 they go to
                    ' reparto(5) and osserva(5).
                    For item = 1 To 6
                        If Not .Campi("Reparto_" & item.ToString).IsNull Then : actRecordMem.reparto(item - 1) = .Campi("Reparto_" & item.ToString).Valore.ToString : End If
                        If Not .Campi("Osserva_" & item.ToString).IsNull Then : actRecordMem.osserva(item - 1) = .Campi("Osserva_" & item.ToString).Valore.ToString : End If
                    Next item

                    If Not .Campi("Partecipanti").IsNull Then : actRecordMem.partecipanti = .Campi("Partecipanti").Valore.ToString : End If
                    If Not .Campi("Modifiche").IsNull Then : actRecordMem.modifiche = .Campi("Modifiche").Valore.ToString : End If
                    If Not .Campi("Igiene").IsNull Then : actRecordMem.igiene = .Campi("Igiene").Valore.ToString : End If
                    If Not .Campi("Condizioni").IsNull Then : actRecordMem.condizioni = .Campi("Condizioni").Valore.ToString : End If
                    If Not .Campi("Aggiornamenti").IsNull Then : actRecordMem.aggiornamenti = .Campi("Aggiornamenti").Valore.ToString : End If
                    If Not .Campi("Commenti").IsNull Then : actRecordMem.commenti = .Campi("Commenti").Valore.ToString : End If
                    If Not .Campi("Attivo").IsNull Then : actRecordMem.attivo = .Campi("Attivo").Valore.ToString : End If
                    If Not .Campi("LastMod_Data").IsNull Then : actRecordMem.mod_data = CDate(.Campi("LastMod_Data").Valore) : End If
                    If Not .Campi("LastMod_User").IsNull Then : actRecordMem.mod_user = .Campi("LastMod_User").Valore.ToString : End If

                End With

            End If

            ' On the normal path the cursor is closed here, before returning. The Catch block
            ' closes it only if Query had already returned it.
            dbLocRec.Chiudi()

            Return actRecordMem

        Catch Ex As Exception
            ' After reporting the exception the record is reset again, so fields partly loaded
            ' from the failing row are not returned.
            Call ExceptionMessage(Ex)
            If dbLocRec IsNot Nothing Then dbLocRec.Chiudi()
            actRecordMem.Reset(flagDefault)
            Return actRecordMem
        End Try

    End Function

    ''' <summary>
    ''' Adds a visit row under the current archive with a newly generated code. It returns that
    ''' code, or -1 when code generation or the insert fails or an exception occurs. The generated
    ''' value overwrites actRecord.codice. With flagTransazioneLoc True the insert runs in a
    ''' transaction opened and closed here; otherwise it runs in whatever transaction state _db
    ''' already has.
    ''' </summary>
    Public Function Table_DitteSopralluoghi_Insert(ByVal actRecord As Record_Ditte_Sopralluoghi, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

        Dim cmdSQL As String
        ' Tracks whether this method itself began a transaction, so commit and rollback touch only
        ' a transaction opened here.
        Dim flagTransAttiva As Boolean = False
        Dim pos As Integer
        Dim ind As Integer

        Try
            ' determino il codice
            actRecord.codice = GetNewCodice("a_Ditte_Sopralluoghi")
            ' A negative code from GetNewCodice stops the insert before any SQL is built or any
            ' transaction is opened.
            If actRecord.codice < 0 Then : Return -1 : End If

            ' preparo sql
            cmdSQL = "INSERT INTO a_Ditte_Sopralluoghi VALUES ("
            ' The statement has no column list, so values must follow the table's column order
            ' exactly. That order is Archivio, Codice, Ditta, DataVisita, UnitaProd, Durata,
            ' Accompagnato, Reparto_1 to 6, Osserva_1 to 6, Partecipanti, Modifiche, Igiene,
            ' Condizioni, Aggiornamenti, Commenti, Attivo, LastMod_Data and LastMod_User, 28
            ' values in all.
            cmdSQL &= _indiceArchivio.ToString & ","
            cmdSQL &= actRecord.codice.ToString & ","
            cmdSQL &= actRecord.codDitta.ToString & ","
            ' Marker values are written as SQL Null: the date #1/1/1900#, the integer -99 and the
            ' string "@@@@@". Other dates pass their ToString text to _db.ScriviData. Text values
            ' pass through TogliApici before being wrapped in single quotes.
            If actRecord.dataVisita = #1/1/1900# Then : cmdSQL &= "Null," : Else : cmdSQL &= _db.ScriviData(actRecord.dataVisita.ToString) & "," : End If
            If actRecord.unitaProd = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.unitaProd) & "'," : End If
            If actRecord.durata = -99 Then : cmdSQL &= "Null," : Else : cmdSQL &= actRecord.durata.ToString & "," : End If
            If actRecord.accompagnato = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.accompagnato) & "'," : End If

            ' Six reparto values come first, then six osserva values, matching Reparto_1..6 and
            ' Osserva_1..6. Both arrays need at least six slots or an index exception is raised.
            For pos = 0 To 5
                If actRecord.reparto(pos) = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.reparto(pos)) & "'," : End If
            Next pos


            For ind = 0 To 5
                If actRecord.osserva(ind) = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.osserva(ind)) & "'," : End If
            Next ind

            If actRecord.partecipanti = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.partecipanti) & "'," : End If
            If actRecord.modifiche = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.modifiche) & "'," : End If
            If actRecord.igiene = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.igiene) & "'," : End If
            If actRecord.condizioni = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.condizioni) & "'," : End If
            If actRecord.aggiornamenti = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.aggiornamenti) & "'," : End If
            If actRecord.commenti = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.commenti) & "'," : End If
            ' Attivo has no null marker in the insert and is always written as a quoted string.
            cmdSQL &= "'" & TogliApici(actRecord.attivo) & "',"

            If actRecord.mod_data = #1/1/1900# Then : cmdSQL &= "Null," : Else : cmdSQL &= _db.ScriviData(actRecord.mod_data.ToString) & "," : End If
            ' The last value closes the VALUES list with ")" instead of a trailing comma.
            If actRecord.mod_user = "@@@@@" Then : cmdSQL &= "Null)" : Else : cmdSQL &= "'" & TogliApici(actRecord.mod_user) & "')" : End If

            ' inizio transazione locale
            If flagTransazioneLoc Then
                ' The transaction begins only after the whole statement is built, so an error
                ' while building the SQL never leaves a transaction open.
                _db.TransBegin(False)
                flagTransAttiva = True
            End If
            ' eseguo sql
            If _db.EseguiComando(cmdSQL) <= 0 Then
                ' errore inserimento
                If flagTransazioneLoc And flagTransAttiva Then
                    ' A result of zero or less means no row was inserted. The local transaction is
                    ' rolled back and -1 is returned.
                    _db.TransRollBack()
                    flagTransAttiva = False
                End If
                Return -1
            End If

            ' se transazione locale attiva : la chiudo
            If flagTransazioneLoc And flagTransAttiva Then
                ' The commit follows only a positive result, so with a local transaction the new
                ' code is returned only after the row is committed.
                _db.TransCommit()
                flagTransAttiva = False
            End If

            Return actRecord.codice

        Catch Ex As Exception
            Call ExceptionMessage(Ex)
            If flagTransazioneLoc And flagTransAttiva Then
                ' An exception after TransBegin rolls back the local transaction. An exception
                ' before it leaves flagTransAttiva False, so nothing is rolled back.
                _db.TransRollBack()
            End If
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Overwrites every data column of the visit row matched by the current archive and
    ''' actRecord.codice. It returns the command's positive result, or -1 when validation fails, no
    ''' row is affected or an exception occurs. Transaction handling is the same as in the insert: a
    ''' local transaction opens only with flagTransazioneLoc True and commits only on a positive
    ''' result.
    ''' </summary>
    Public Function Table_DitteSopralluoghi_Update(ByVal actRecord As Record_Ditte_Sopralluoghi, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

        Dim cmdSQL As String
        Dim flagTransAttiva As Boolean = False
        Dim ris As Integer = -1
        Dim pos As Integer
        Dim ind As Integer

        ' DatiValidi(False) must pass before any SQL is built. A record that fails returns -1 and
        ' the database is not touched.
        Try
            ' verifico validità dati
            If Not actRecord.DatiValidi(False) Then : Return -1 : End If

            ' preparo sql
            cmdSQL = "UPDATE a_Ditte_Sopralluoghi SET"
            ' Every column is set, so a field left at its marker clears the stored value. For
            ' example, codDitta = -99 produces " Ditta = Null," and dataVisita = #1/1/1900#
            ' produces " DataVisita = Null,".
            If actRecord.codDitta = -99 Then : cmdSQL &= " Ditta = Null," : Else : cmdSQL &= " Ditta = " & actRecord.codDitta.ToString & "," : End If
            If actRecord.dataVisita = #1/1/1900# Then : cmdSQL &= " DataVisita = Null," : Else : cmdSQL &= " DataVisita = " & _db.ScriviData(actRecord.dataVisita.ToString) & "," : End If
            If actRecord.unitaProd = "@@@@@" Then : cmdSQL &= " UnitaProd = Null," : Else : cmdSQL &= " UnitaProd = '" & TogliApici(actRecord.unitaProd) & "'," : End If
            If actRecord.durata = -99 Then : cmdSQL &= " Durata = Null," : Else : cmdSQL &= " Durata = " & actRecord.durata.ToString & "," : End If
            If actRecord.accompagnato = "@@@@@" Then : cmdSQL &= " Accompagnato = Null," : Else : cmdSQL &= " Accompagnato = '" & TogliApici(actRecord.accompagnato) & "'," : End If

            ' Zero-based slots map back to one-based column names. pos = 0 gives " Reparto_1 =
            ' ..." and pos = 5 gives " Reparto_6 = ...".
            For pos = 0 To 5
                If actRecord.reparto(pos) = "@@@@@" Then : cmdSQL &= " Reparto_" & (pos + 1).ToString & " = Null," : Else : cmdSQL &= " Reparto_" & (pos + 1).ToString & " = '" & TogliApici(actRecord.reparto(pos)) & "'," : End If
            Next pos


            For ind = 0 To 5
                If actRecord.osserva(ind) = "@@@@@" Then : cmdSQL &= " Osserva_" & (ind + 1).ToString & " = Null," : Else : cmdSQL &= " Osserva_" & (ind + 1).ToString & " = '" & TogliApici(actRecord.osserva(ind)) & "'," : End If

            Next ind

            If actRecord.partecipanti = "@@@@@" Then : cmdSQL &= " Partecipanti = Null," : Else : cmdSQL &= " Partecipanti = '" & TogliApici(actRecord.partecipanti) & "'," : End If
            If actRecord.modifiche = "@@@@@" Then : cmdSQL &= " Modifiche = Null," : Else : cmdSQL &= " Modifiche = '" & TogliApici(actRecord.modifiche) & "'," : End If
            If actRecord.igiene = "@@@@@" Then : cmdSQL &= " Igiene = Null," : Else : cmdSQL &= " Igiene = '" & TogliApici(actRecord.igiene) & "'," : End If
            If actRecord.condizioni = "@@@@@" Then : cmdSQL &= " Condizioni = Null," : Else : cmdSQL &= " Condizioni = '" & TogliApici(actRecord.condizioni) & "'," : End If
            If actRecord.aggiornamenti = "@@@@@" Then : cmdSQL &= " Aggiornamenti = Null," : Else : cmdSQL &= " Aggiornamenti = '" & TogliApici(actRecord.aggiornamenti) & "'," : End If
            If actRecord.commenti = "@@@@@" Then : cmdSQL &= " Commenti = Null," : Else : cmdSQL &= " Commenti = '" & TogliApici(actRecord.commenti) & "'," : End If
            ' For attivo alone, the "@@@@@" marker is written as 'N' instead of Null.
            If actRecord.attivo = "@@@@@" Then : cmdSQL &= " Attivo = 'N'," : Else : cmdSQL &= " Attivo = '" & TogliApici(actRecord.attivo) & "'," : End If
            If actRecord.mod_data = #1/1/1900# Then : cmdSQL &= " LastMod_Data = Null," : Else : cmdSQL &= " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & "," : End If
            ' LastMod_User is the last SET item and carries no trailing comma, so the WHERE clause
            ' can follow it directly.
            If actRecord.mod_user = "@@@@@" Then : cmdSQL &= " LastMod_User = Null" : Else : cmdSQL &= " LastMod_User = '" & TogliApici(actRecord.mod_user) & "'" : End If
            ' The row is matched by archive index and record code. If no row matches, the command
            ' result is not positive and the method returns -1.
            cmdSQL &= " WHERE Archivio = " & _indiceArchivio.ToString
            cmdSQL &= " AND Codice = " & actRecord.codice.ToString

            ' inizio transazione locale
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTransAttiva = True
            End If
            ' eseguo sql
            ris = _db.EseguiComando(cmdSQL)
            If ris <= 0 Then
                ' errore aggiornamento
                If flagTransazioneLoc And flagTransAttiva Then
                    _db.TransRollBack()
                    flagTransAttiva = False
                End If
                Return -1
            End If
            ' se transazione locale attiva : la chiudo
            If flagTransazioneLoc And flagTransAttiva Then
                _db.TransCommit()
                flagTransAttiva = False
            End If

            ' The result of EseguiComando is returned as is; it is positive here, because lower
            ' values returned -1 earlier.
            Return ris

        Catch Ex As Exception
            Call ExceptionMessage(Ex)
            If flagTransazioneLoc And flagTransAttiva Then
                _db.TransRollBack()
            End If
            Return -1
        End Try

    End Function

#End Region


#Region "Table_Lav"
    ''' <summary>
    ''' Reads one a_Lav row for the current archive and given code into a Record_Lav. It follows the
    ''' same pattern as the visit reader: reset first, copy each non-null column, and return the
    ''' reset record when no row is found or an exception occurs. The Semafori column is a
    ''' 100-character string that is split into one character per semaforo slot.
    ''' </summary>
    Public Function Table_Lav_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav

        Dim actRecordMem As Record_Lav = Nothing

        Dim cmdSQL As String
        Dim dbLocRec As DataAccess.cursore = Nothing
        Dim item As Integer
        ' This fallback is a string of 100 "0" characters. It is used when the stored Semafori
        ' value is null or does not have exactly 100 characters.
        Dim semafori As String = StrDup(100, "0")
        Dim semForigo As String = ""

        Try
            actRecordMem.Reset(flagDefault)

            ' preparo sql
            cmdSQL = "SELECT * FROM a_Lav"
            cmdSQL &= " WHERE Archivio = " & _indiceArchivio.ToString
            cmdSQL &= " AND Codice = " & codice.ToString


            ' apro il recordset
            dbLocRec = _db.Query(cmdSQL)

            If Not dbLocRec.Eof Then

                ' carico nel record tutti i campi della tabella
                With dbLocRec
                    If Not .Campi("Codice").IsNull Then : actRecordMem.codice = CInt(.Campi("Codice").Valore) : End If
                    If Not .Campi("CF").IsNull Then : actRecordMem.cf = .Campi("CF").Valore.ToString : End If
                    If Not .Campi("Nome").IsNull Then : actRecordMem.nome = .Campi("Nome").Valore.ToString : End If
                    If Not .Campi("Sesso").IsNull Then : actRecordMem.sesso = .Campi("Sesso").Valore.ToString : End If
                    If Not .Campi("Nato_Data").IsNull Then : actRecordMem.n_data = CDate(.Campi("Nato_Data").Valore) : End If
                    If Not .Campi("Ditta").IsNull Then : actRecordMem.codDitta = CInt(.Campi("Ditta").Valore) : End If
                    If Not .Campi("DittaDescr").IsNull Then : actRecordMem.descrDitta = CStr(.Campi("DittaDescr").Valore) : End If
                    If Not .Campi("Gruppo").IsNull Then : actRecordMem.codGruppo = CInt(.Campi("Gruppo").Valore) : End If
                    If Not .Campi("MaxAnagr").IsNull Then : actRecordMem.maxAnagr = CInt(.Campi("MaxAnagr").Valore) : End If
                    If Not .Campi("MaxLav").IsNull Then : actRecordMem.maxLav = CInt(.Campi("MaxLav").Valore) : End If
                    If Not .Campi("Semafori").IsNull Then
                        semForigo = CStr(.Campi("Semafori").Valore)
                        ' This length check means Substring(item, 1) below can always read
                        ' positions 0 to 99 without going past the end.
                        If semForigo.Length <> 100 Then : semForigo = semafori : End If
                    Else
                        semForigo = semafori
                    End If
                    ' Each character fills one slot. With a stored value starting "010",
                    ' semaforo(0) = "0", semaforo(1) = "1" and semaforo(2) = "0".
                    For item = 0 To 99
                        actRecordMem.semaforo(item) = semForigo.Substring(item, 1)
                    Next item
                    For item = 1 To 5
                        ' Columns SemaforoDesc_1 to SemaforoDesc_5 fill semaforoDescr(0) to
                        ' semaforoDescr(4). A null column keeps the reset value.
                        If Not .Campi("SemaforoDesc_" & item.ToString).IsNull Then : actRecordMem.semaforoDescr(item - 1) = .Campi("SemaforoDesc_" & item.ToString).Valore.ToString : End If
                    Next item
                    If Not .Campi("Attivo").IsNull Then : actRecordMem.attivo = CStr(.Campi("Attivo").Valore) : End If
                    If Not .Campi("LastMod_Data").IsNull Then : actRecordMem.mod_data = CDate(.Campi("LastMod_Data").Valore) : End If
                    If Not .Campi("LastMod_User").IsNull Then : actRecordMem.mod_user = CStr(.Campi("LastMod_User").Valore) : End If

                End With

            End If

            dbLocRec.Chiudi()

            Return actRecordMem

        Catch Ex As Exception
            Call ExceptionMessage(Ex)
            If dbLocRec IsNot Nothing Then dbLocRec.Chiudi()
            actRecordMem.Reset(flagDefault)
            Return actRecordMem
        End Try

    End Function

    ''' <summary>
    ''' Adds an a_Lav row under the current archive with a newly generated code. It returns that
    ''' code, or -1 on any failure. Code generation, null markers and local transaction handling
    ''' work as in the visit insert.
    ''' </summary>
    Private Function Table_Lav_Insert(ByVal actRecord As Record_Lav, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

        Dim cmdSQL As String
        Dim flagTransAttiva As Boolean = False
        Dim Semafori As String = ""
        Dim ind As Integer

        Try
            ' determino il codice
            actRecord.codice = GetNewCodice("a_Lav")
            If actRecord.codice < 0 Then : Return -1 : End If

            ' preparo sql
            cmdSQL = "INSERT INTO a_Lav VALUES ("
            ' With no column list, values follow the table's column order. That order is Archivio,
            ' Codice, CF, Nome, Sesso, Nato_Data, Ditta, DittaDescr, Gruppo, MaxAnagr, MaxLav,
            ' Attivo, LastMod_Data, LastMod_User, Semafori and SemaforoDesc_1 to 5, 19 values in
            ' all.
            cmdSQL &= _indiceArchivio.ToString & ","
            cmdSQL &= actRecord.codice.ToString & ","
            If actRecord.cf = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.cf) & "'," : End If
            If actRecord.nome = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.nome) & "'," : End If
            ' Sesso, codDitta, codGruppo, maxAnagr, maxLav and attivo have no null marker and are
            ' always written as given.
            cmdSQL &= "'" & TogliApici(actRecord.sesso) & "',"
            If actRecord.n_data = #1/1/1900# Then : cmdSQL &= "Null," : Else : cmdSQL &= _db.ScriviData(actRecord.n_data.ToString) & "," : End If
            cmdSQL &= actRecord.codDitta.ToString & ","
            If actRecord.descrDitta = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.descrDitta) & "'," : End If
            cmdSQL &= actRecord.codGruppo.ToString & ","
            cmdSQL &= actRecord.maxAnagr.ToString & ","
            cmdSQL &= actRecord.maxLav.ToString & ","
            cmdSQL &= "'" & TogliApici(actRecord.attivo) & "',"

            If actRecord.mod_data = #1/1/1900# Then : cmdSQL &= "Null," : Else : cmdSQL &= _db.ScriviData(actRecord.mod_data.ToString) & "," : End If
            If actRecord.mod_user = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.mod_user) & "'," : End If

            ' Slots 0 to 99 are joined in order into one Semafori string. Table_Lav_Get accepts a
            ' stored value only at exactly 100 characters, so each slot is expected to hold a
            ' single character.
            For ind = 0 To 99
                Semafori &= actRecord.semaforo(ind)
            Next ind
            cmdSQL &= "'" & TogliApici(Semafori) & "',"

            ' The first four descriptions end with a comma. The fifth is written separately below
            ' so it can close the VALUES list with ")".
            For ind = 0 To 3
                If actRecord.semaforoDescr(ind) = "@@@@@" Then : cmdSQL &= "Null," : Else : cmdSQL &= "'" & TogliApici(actRecord.semaforoDescr(ind)) & "'," : End If
            Next ind

            If actRecord.semaforoDescr(4) = "@@@@@" Then : cmdSQL &= "Null)" : Else : cmdSQL &= "'" & TogliApici(actRecord.semaforoDescr(4)) & "')" : End If

            ' inizio transazione locale
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTransAttiva = True
            End If
            ' eseguo sql
            If _db.EseguiComando(cmdSQL) <= 0 Then
                ' errore inserimento
                If flagTransazioneLoc And flagTransAttiva Then
                    _db.TransRollBack()
                    flagTransAttiva = False
                End If
                Return -1
            End If

            ' se transazione locale attiva : la chiudo
            If flagTransazioneLoc And flagTransAttiva Then
                _db.TransCommit()
                flagTransAttiva = False
            End If

            Return actRecord.codice

        Catch Ex As Exception
            Call ExceptionMessage(Ex)
            If flagTransazioneLoc And flagTransAttiva Then
                _db.TransRollBack()
            End If
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Overwrites the a_Lav row matched by the current archive and actRecord.codice. It returns the
    ''' command's positive result, or -1 when validation fails, no row is affected or an exception
    ''' occurs. A local transaction opens only with flagTransazioneLoc True, after the statement is
    ''' built.
    ''' </summary>
    Friend Function Table_Lav_Update(ByVal actRecord As Record_Lav, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

        Dim cmdSQL As String
        Dim flagTransAttiva As Boolean = False
        Dim semafori As String = ""
        Dim ris As Integer = -1
        Dim ind As Integer

        ' DatiValidi(False, False) must pass before any SQL is built. Otherwise -1 is returned
        ' with the database untouched.
        Try
            ' verifico validità dati
            If Not actRecord.DatiValidi(False, False) Then : Return -1 : End If

            ' preparo sql
            cmdSQL = "UPDATE a_Lav SET"
            If actRecord.cf = "@@@@@" Then : cmdSQL &= " CF = Null," : Else : cmdSQL &= " CF = '" & TogliApici(actRecord.cf) & "'," : End If
            If actRecord.nome = "@@@@@" Then : cmdSQL &= " Nome = Null," : Else : cmdSQL &= " Nome = '" & TogliApici(actRecord.nome) & "'," : End If
            cmdSQL &= " Sesso = '" & TogliApici(actRecord.sesso) & "',"
            If actRecord.n_data = #1/1/1900# Then : cmdSQL &= " Nato_Data = Null," : Else : cmdSQL &= " Nato_Data = " & _db.ScriviData(actRecord.n_data.ToString) & "," : End If
            cmdSQL &= " Ditta = " & actRecord.codDitta.ToString & ","
            If actRecord.descrDitta = "@@@@@" Then : cmdSQL &= " DittaDescr = Null," : Else : cmdSQL &= " DittaDescr = '" & TogliApici(actRecord.descrDitta) & "'," : End If
            cmdSQL &= " Gruppo = " & actRecord.codGruppo.ToString & ","
            cmdSQL &= " MaxAnagr = " & actRecord.maxAnagr.ToString & ","
            cmdSQL &= " MaxLav = " & actRecord.maxLav.ToString & ","

            ' The flag string is rebuilt from all 100 slots and replaces the stored Semafori value
            ' as a whole.
            For ind = 0 To 99
                semafori &= actRecord.semaforo(ind)
            Next ind
            cmdSQL &= " Semafori = '" & TogliApici(semafori) & "',"

            ' ind = 0 writes SemaforoDesc_1 and ind = 4 writes SemaforoDesc_5. A "@@@@@" slot
            ' clears that column to Null.
            For ind = 0 To 4
                If actRecord.semaforoDescr(ind) = "@@@@@" Then : cmdSQL &= " SemaforoDesc_" & (ind + 1).ToString & " = Null," : Else : cmdSQL &= "SemaforoDesc_" & (ind + 1).ToString & " = '" & TogliApici(actRecord.semaforoDescr(ind)) & "'," : End If
            Next ind

            ' As in the visit update, an attivo equal to "@@@@@" is stored as 'N' instead of Null.
            If actRecord.attivo = "@@@@@" Then : cmdSQL &= " Attivo = 'N'," : Else : cmdSQL &= " Attivo = '" & TogliApici(actRecord.attivo) & "'," : End If

            If actRecord.mod_data = #1/1/1900# Then : cmdSQL &= " LastMod_Data = Null," : Else : cmdSQL &= " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & "," : End If
            ' LastMod_User closes the SET list without a comma, so the WHERE clause that follows
            ' must start with a space.
            If actRecord.mod_user = "@@@@@" Then : cmdSQL &= " LastMod_User = Null" : Else : cmdSQL &= " LastMod_User = '" & TogliApici(actRecord.mod_user) & "'" : End If

            ' The archive index and record code select the row to change. If no row matches, the
            ' result is not positive and the method returns -1.
            cmdSQL &= " WHERE Archivio = " & _indiceArchivio.ToString
            cmdSQL &= " AND Codice = " & actRecord.codice.ToString

            ' inizio transazione locale
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTransAttiva = True
            End If
            ' eseguo sql
            ris = _db.EseguiComando(cmdSQL)
            If ris <= 0 Then
                ' errore aggiornamento
                If flagTransazioneLoc And flagTransAttiva Then
                    _db.TransRollBack()
                    flagTransAttiva = False
                End If
                Return -1
            End If
            ' se transazione locale attiva : la chiudo
            If flagTransazioneLoc And flagTransAttiva Then
                _db.TransCommit()
                flagTransAttiva = False
            End If

            ' The returned value is the positive result of EseguiComando; lower values returned -1
            ' before reaching this line.
            Return ris

        Catch Ex As Exception
            Call ExceptionMessage(Ex)
            If flagTransazioneLoc And flagTransAttiva Then
                _db.TransRollBack()
            End If
            Return -1
        End Try

    End Function


#End Region


End Class
