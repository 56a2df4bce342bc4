' Reads and adds vaccination rows of a_Lav_Vaccinazioni for the current archive. The table spreads
' five entries over Data_1 to Data_5 and PrestExt_1 to PrestExt_5, and both methods map these onto
' the zero-based data and prestExt arrays of Record_Lav_Vaccinazioni. Table_LavVaccinazioni_Get
' copies the non-Null columns of the row that matches archive and Codice.
' Table_LavVaccinazioni_Insert takes a new code from GetNewCodice and runs a positional INSERT,
' optionally in its own transaction. Failures go through ExceptionMessage and yield a reset record
' or -1.
Partial Public Class DbArchivio

    Public Function Table_LavVaccinazioni_Get(codice As Integer, flagDefault As Boolean) As Record_Lav_Vaccinazioni
        Dim cursore As DataAccess.cursore
        Dim result As Record_Lav_Vaccinazioni = Nothing

        Try
            ' Reset comes first, so missing rows or Null columns keep the values Reset gives for
            ' flagDefault; the data and prestExt arrays must have five slots by the time the loop
            ' below runs.
            result.Reset(flagDefault)

            Dim sSQL As String = "SELECT * FROM a_Lav_Vaccinazioni"
            sSQL += " WHERE Archivio = " & _indiceArchivio.ToString
            sSQL += " AND Codice = " & codice.ToString
            cursore = _db.Query(sSQL)
            If cursore.Eof = False Then
                If cursore.Campi("Codice").IsNull = False Then result.codice = CType(cursore.Campi("Codice").Valore, Int32)
                If cursore.Campi("Lavoratore").IsNull = False Then result.codLav = CType(cursore.Campi("Lavoratore").Valore, Int32)
                If cursore.Campi("Tipo").IsNull = False Then result.tipo = cursore.Campi("Tipo").Valore.ToString
                ' Column suffix i maps to array index i - 1, so Data_3 fills data(2).
                For i As Integer = 1 To 5
                    If cursore.Campi("Data_" & i.ToString).IsNull = False Then
                        ' The value passes through its text form before becoming a Date, so that
                        ' text must parse as a date under the current culture.
                        result.data(i - 1) = CType(cursore.Campi("Data_" & i.ToString).Valore.ToString, Date)
                    End If
                    If cursore.Campi("PrestExt_" & i.ToString).IsNull = False Then result.prestExt(i - 1) = cursore.Campi("PrestExt_" & i.ToString).Valore.ToString
                Next
                If cursore.Campi("Risposta").IsNull = False Then result.risposta = cursore.Campi("Risposta").Valore.ToString
                If cursore.Campi("CicloCompleto").IsNull = False Then result.cicloCompleto = cursore.Campi("CicloCompleto").Valore.ToString
                If cursore.Campi("ProxScadenza").IsNull = False Then result.proxScadenza = CType(cursore.Campi("ProxScadenza").Valore, Date)
                If cursore.Campi("Titoli").IsNull = False Then result.titoli = cursore.Campi("Titoli").Valore.ToString
                If cursore.Campi("Commenti").IsNull = False Then result.commenti = cursore.Campi("Commenti").Valore.ToString
                If cursore.Campi("Attivo").IsNull = False Then result.attivo = cursore.Campi("Attivo").Valore.ToString
                If cursore.Campi("LastMod_Data").IsNull = False Then result.mod_data = CType(cursore.Campi("LastMod_Data").Valore, Date)
                If cursore.Campi("LastMod_User").IsNull = False Then result.mod_user = cursore.Campi("LastMod_User").Valore.ToString
            End If
            cursore.Chiudi()

            Return result

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Resets again so that a partly filled record is never returned.
            result.Reset(flagDefault)
            Return result
        End Try

    End Function

    Public Function Table_LavVaccinazioni_Insert(actRecord As Record_Lav_Vaccinazioni, Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim sSQL As String
        Dim localTrans As Boolean = False

        Try
            'Inserisco il nuovo record in archivio a_Lav_Vaccinazioni
            actRecord.codice = GetNewCodice("a_Lav_Vaccinazioni")
            ' A negative code from GetNewCodice ends the call before any SQL is built or any
            ' transaction is opened.
            If actRecord.codice < 0 Then Return -1
            ' No column list is given, so values follow the table's column order; here Titoli
            ' comes last, after LastMod_User.
            sSQL = "INSERT INTO a_Lav_Vaccinazioni VALUES ("
            sSQL += _indiceArchivio.ToString & ","
            sSQL += actRecord.codice.ToString & ","
            sSQL += actRecord.codLav.ToString & ","
            If actRecord.tipo = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.tipo) & "',"
            End If
            ' data(0) to data(4) go to Data_1 to Data_5, with #1/1/1900# written as Null.
            For i As Integer = 0 To 4
                If actRecord.data(i) = #1/1/1900# Then
                    sSQL += "Null,"
                Else
                    sSQL += _db.ScriviData(actRecord.data(i).ToString) & ","
                End If
            Next
            ' PrestExt values have no Null marker: all five are always written as quoted text.
            For i As Integer = 0 To 4
                sSQL += "'" & TogliApici(actRecord.prestExt(i)) & "',"
            Next
            If actRecord.risposta = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.risposta) & "',"
            End If
            ' CicloCompleto, and Attivo below, are likewise always written as quoted text.
            sSQL += "'" & TogliApici(actRecord.cicloCompleto) & "',"
            If actRecord.proxScadenza = #1/1/1900# Then
                sSQL += "Null,"
            Else
                sSQL += _db.ScriviData(actRecord.proxScadenza.ToString) & ","
            End If
            If actRecord.commenti = "@@@@@" Then
                sSQL += "Null,"
            Else
                sSQL += "'" & TogliApici(actRecord.commenti) & "',"
            End If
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
            If actRecord.titoli = "@@@@@" Then
                sSQL += "Null)"
            Else
                sSQL += "'" & TogliApici(actRecord.titoli) & "')"
            End If

            ' The transaction is begun only after the statement is built, so an error while
            ' building leaves no open transaction.
            If flagTransazioneLoc = True Then
                _db.TransBegin(False)
                localTrans = True
            End If

            ' Zero or fewer affected rows gives -1; success returns the new code.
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
            ' Only a transaction that this call opened and has not closed is rolled back;
            ' localTrans is cleared after commit or rollback, so no transaction is ended twice.
            If flagTransazioneLoc And localTrans Then _db.TransRollBack()
            Return -1
        End Try

    End Function

End Class
