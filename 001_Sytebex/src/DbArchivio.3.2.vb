' Reads and adds rows of a_Lav_Note for the current archive. Table_LavNote_Get looks up one note
' by archive and Codice and copies its non-Null columns into a Record_Lav_Note.
' Table_LavNote_Insert draws a new code from GetNewCodice, builds a positional INSERT and runs it,
' optionally inside its own transaction. Errors are shown through ExceptionMessage, after which
' Get returns a reset record and Insert returns -1.
Partial Public Class DbArchivio

    Public Function Table_LavNote_Get(codice As Integer, flagDefault As Boolean) As Record_Lav_Note
        Dim cursore As DataAccess.cursore
        Dim result As Record_Lav_Note = Nothing

        Try
            ' Reset comes first, so a missing row or a Null column leaves the values Reset sets
            ' for flagDefault.
            result.Reset(flagDefault)

            Dim sSQL As String = "SELECT * FROM a_Lav_Note"
            sSQL += " WHERE Archivio = " & _indiceArchivio.ToString
            sSQL += " AND Codice = " & codice.ToString
            cursore = _db.Query(sSQL)
            ' Only the first matching row is read.
            If cursore.Eof = False Then
                If cursore.Campi("Codice").IsNull = False Then result.codice = CType(cursore.Campi("Codice").Valore, Int32)
                If cursore.Campi("Lavoratore").IsNull = False Then result.codLav = CType(cursore.Campi("Lavoratore").Valore, Int32)
                If cursore.Campi("Testo").IsNull = False Then result.testo = cursore.Campi("Testo").Valore.ToString
                If cursore.Campi("Attivo").IsNull = False Then result.attivo = cursore.Campi("Attivo").Valore.ToString
                If cursore.Campi("LastMod_Data").IsNull = False Then result.mod_data = CType(cursore.Campi("LastMod_Data").Valore, Date)
                If cursore.Campi("LastMod_User").IsNull = False Then result.mod_user = cursore.Campi("LastMod_User").Valore.ToString
            End If
            cursore.Chiudi()

            Return result

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Clears anything copied into the record before the error.
            result.Reset(flagDefault)
            Return result
        End Try

    End Function

    Public Function Table_LavNote_Insert(actRecord As Record_Lav_Note, Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim sSQL As String
        Dim localTrans As Boolean = False

        Try
            'Inserisco il nuovo record in archivio a_Lav_Note
            actRecord.codice = GetNewCodice("a_Lav_Note")
            ' Returns -1 when GetNewCodice fails, before any statement is built or any transaction
            ' begins.
            If actRecord.codice < 0 Then Return -1
            ' Values are positional (Archivio, Codice, Lavoratore, Testo, Attivo, LastMod_Data,
            ' LastMod_User), so they must follow the table's column order.
            sSQL = "INSERT INTO a_Lav_Note VALUES ("
            sSQL += _indiceArchivio.ToString & ","
            sSQL += actRecord.codice.ToString & ","
            sSQL += actRecord.codLav.ToString & ","
            If actRecord.testo = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.testo) & "',"
            End If
            ' Attivo has no Null marker and is always written as quoted text.
            sSQL += "'" & TogliApici(actRecord.attivo) & "',"
            If actRecord.mod_data = #1/1/1900# Then
                sSQL += "Null,"
            Else
                sSQL += _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If
            If actRecord.mod_user = "@@@@@" Then
                sSQL += "Null)"
            Else
                sSQL += "'" & TogliApici(actRecord.mod_user) & "')"
            End If

            If flagTransazioneLoc = True Then
                _db.TransBegin(False)
                localTrans = True
            End If

            ' Zero or fewer affected rows means failure and gives -1; success returns the newly
            ' assigned code.
            If _db.EseguiComando(sSQL) <= 0 Then
                If flagTransazioneLoc And localTrans Then
                    _db.TransRollBack()
                    localTrans = False
                End If
                Return -1
            Else
                If flagTransazioneLoc And localTrans Then
                    _db.TransCommit()
                    localTrans = False
                End If
                Return actRecord.codice
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Rolls back only a transaction that this call opened and left open.
            If flagTransazioneLoc And localTrans Then _db.TransRollBack()
            Return -1
        End Try

    End Function

End Class
