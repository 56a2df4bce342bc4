' Reads and adds rows of the a_Lav_Infortuni table, always limited to the current archive through
' _indiceArchivio. Table_LavInfortuni_Get selects one row by Codice and copies its non-Null
' columns into a Record_Lav_Infortuni. Table_LavInfortuni_Insert takes a new code from
' GetNewCodice, builds a positional INSERT from the record and runs it through _db, optionally
' inside a transaction it opens and closes itself. Neither method throws: errors go to
' ExceptionMessage, after which Get returns a reset record and Insert returns -1.
Partial Public Class DbArchivio

    Public Function Table_LavInfortuni_Get(codice As Integer, flagDefault As Boolean) As Record_Lav_Infortuni
        Dim cursore As DataAccess.cursore
        Dim result As Record_Lav_Infortuni = Nothing

        Try
            ' Reset runs before the query, so when no row matches or a column is Null the caller
            ' still gets the values Reset sets for the given flagDefault.
            result.Reset(flagDefault)

            ' The key is archive plus code; archive 3 and code 17 give SELECT * FROM
            ' a_Lav_Infortuni WHERE Archivio = 3 AND Codice = 17.
            Dim sSQL As String = "SELECT * FROM a_Lav_Infortuni"
            sSQL += " WHERE Archivio = " & _indiceArchivio.ToString
            sSQL += " AND Codice = " & codice.ToString
            cursore = _db.Query(sSQL)
            ' Only the first row is read, and a Null column leaves the matching field at its reset
            ' value.
            If cursore.Eof = False Then
                If cursore.Campi("Codice").IsNull = False Then result.codice = CType(cursore.Campi("Codice").Valore, Int32)
                If cursore.Campi("Lavoratore").IsNull = False Then result.codLav = CType(cursore.Campi("Lavoratore").Valore, Int32)
                If cursore.Campi("Data").IsNull = False Then result.data = CType(cursore.Campi("Data").Valore, Date)
                If cursore.Campi("Tipo").IsNull = False Then result.tipo = cursore.Campi("Tipo").Valore.ToString
                If cursore.Campi("TipoDanno1").IsNull = False Then result.tipoDanno1 = cursore.Campi("TipoDanno1").Valore.ToString
                If cursore.Campi("TipoDanno2").IsNull = False Then result.tipoDanno2 = cursore.Campi("TipoDanno2").Valore.ToString
                If cursore.Campi("Domanda").IsNull = False Then result.domanda = cursore.Campi("Domanda").Valore.ToString
                If cursore.Campi("GradoInvalidita").IsNull = False Then result.gradoInvalidita = CType(cursore.Campi("GradoInvalidita").Valore, Int32)
                If cursore.Campi("Segnalato").IsNull = False Then result.segnalato = cursore.Campi("Segnalato").Valore.ToString
                If cursore.Campi("CodiceMP").IsNull = False Then result.codiceMP = cursore.Campi("CodiceMP").Valore.ToString
                If cursore.Campi("Commenti").IsNull = False Then result.commenti = cursore.Campi("Commenti").Valore.ToString
                If cursore.Campi("Attivo").IsNull = False Then result.attivo = cursore.Campi("Attivo").Valore.ToString
                If cursore.Campi("LastMod_Data").IsNull = False Then result.mod_data = CType(cursore.Campi("LastMod_Data").Valore, Date)
                If cursore.Campi("LastMod_User").IsNull = False Then result.mod_user = cursore.Campi("LastMod_User").Valore.ToString
            End If
            cursore.Chiudi()

            Return result

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Resets again so that a record partly filled before the error is not returned.
            result.Reset(flagDefault)
            Return result
        End Try

    End Function

    Public Function Table_LavInfortuni_Insert(actRecord As Record_Lav_Infortuni, Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim sSQL As String
        Dim localTrans As Boolean = False

        Try
            'Inserisco il nuovo record in archivio a_Lav_Infortuni
            actRecord.codice = GetNewCodice("a_Lav_Infortuni")
            ' A negative code from GetNewCodice stops the call here, before any SQL is built or
            ' any transaction is opened.
            If actRecord.codice < 0 Then Return -1
            ' No column list is given, so each value must sit in the table's column position; here
            ' Segnalato and CodiceMP come after LastMod_User, which is not the order in which Get
            ' reads them.
            sSQL = "INSERT INTO a_Lav_Infortuni VALUES ("
            sSQL += _indiceArchivio.ToString & ","
            sSQL += actRecord.codice.ToString & ","
            sSQL += actRecord.codLav.ToString & ","
            ' The date #1/1/1900# and the string @@@@@ act as markers and are written as Null; -99
            ' does the same for GradoInvalidita.
            If actRecord.data = #1/1/1900# Then
                sSQL += "Null,"
            Else
                sSQL += _db.ScriviData(actRecord.data.ToString) & ","
            End If
            If actRecord.tipo = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.tipo) & "',"
            End If
            If actRecord.tipoDanno1 = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.tipoDanno1) & "',"
            End If
            If actRecord.tipoDanno2 = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.tipoDanno2) & "',"
            End If
            If actRecord.domanda = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.domanda) & "',"
            End If
            If actRecord.gradoInvalidita = -99 Then
                sSQL += "Null,"
            Else
                sSQL += actRecord.gradoInvalidita.ToString & ","
            End If
            If actRecord.commenti = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.commenti) & "',"
            End If
            ' Attivo and Segnalato have no Null marker and are always written as quoted text.
            sSQL += "'" & TogliApici(actRecord.attivo) & "',"
            If actRecord.mod_data = #1/1/1900# Then
                sSQL += "Null,"
            Else
                sSQL += _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If
            If actRecord.mod_user = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.mod_user) & "',"
            End If
            sSQL += "'" & TogliApici(actRecord.segnalato) & "',"
            If actRecord.codiceMP = "@@@@@" Then
                sSQL += "Null)"
            Else
                sSQL += "'" & TogliApici(actRecord.codiceMP) & "')"
            End If

            ' The transaction starts only after the SQL is fully built, so an error while building
            ' never leaves one open.
            If flagTransazioneLoc = True Then
                _db.TransBegin(False)
                localTrans = True
            End If

            ' Zero or fewer affected rows counts as failure and gives -1; on success the caller
            ' gets the new code, for example 17.
            If _db.EseguiComando(sSQL) <= 0 Then
                If flagTransazioneLoc And localTrans Then
                    _db.TransRollBack()
                    localTrans = False
                End If
                Return -1
            Else
                If flagTransazioneLoc And localTrans Then
                    _db.TransCommit()
                    ' localTrans goes back to False after commit or rollback, so the Catch branch
                    ' cannot end the same transaction a second time.
                    localTrans = False
                End If
                Return actRecord.codice
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Only a transaction that this call opened and has not yet closed is rolled back.
            If flagTransazioneLoc And localTrans Then _db.TransRollBack()
            Return -1
        End Try

    End Function

End Class
