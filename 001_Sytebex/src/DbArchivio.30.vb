' Rewrites every data column of one a_Lav_Giudizi row from a Record_Lav_Giudizi, picking the row
' by the current archive and the record's Codice. The record is first checked with DatiValidi. The
' UPDATE is then built field by field, with marker values turned into Null or fixed defaults, and
' run through _db, optionally inside a transaction this method opens and closes itself. It returns
' the affected-row count on success and -1 on invalid data, failure or exception; exceptions are
' reported through ExceptionMessage.
Partial Public Class DbArchivio

    Public Function Table_LavGiudizi_Update(actRecord As Record_Lav_Giudizi, Optional flagTransazioneLoc As Boolean = False) As Integer
        Dim sSQL As String
        Dim result As Integer
        Dim localTrans As Boolean = False

        ' Starts at the failure value; only a positive count from EseguiComando is ever returned
        ' in its place.
        result = -1

        Try
            'controllo validità chiave
            If actRecord.DatiValidi(False, True) = False Then
                Return -1
            End If

            'Preparo la stringa di UPDATE tabella
            sSQL = "UPDATE a_Lav_Giudizi SET"
            ' The -99 marker for codLav becomes Null, and #1/1/1900# does the same for Data.
            If actRecord.codLav = -99 Then
                sSQL += " Lavoratore = Null,"
            Else
                sSQL += " Lavoratore = " & actRecord.codLav.ToString & ","
            End If
            If actRecord.data = #1/1/1900# Then
                sSQL += " Data = Null,"
            Else
                sSQL += " Data = " & _db.ScriviData(actRecord.data.ToString) & ","
            End If
            ' Unlike codLav, a -99 in TipoRischio is written as 0 rather than Null;
            ' Mans_TipoGiudizio and RI_TipoGiudizio follow the same rule.
            If actRecord.tipoRischio = -99 Then
                sSQL += " TipoRischio = 0,"
            Else
                sSQL += " TipoRischio = " & actRecord.tipoRischio.ToString & ","
            End If
            ' Elements 0 to 4 of altriRischi fill AltriRischi_1 to AltriRischi_5, so the array
            ' needs at least five elements; @@@@@ in any of them writes Null.
            If actRecord.altriRischi(0) = "@@@@@" Then
                sSQL += " AltriRischi_1 = Null,"
            Else
                sSQL += " AltriRischi_1 = '" & TogliApici(actRecord.altriRischi(0)) & "',"
            End If
            If actRecord.altriRischi(1) = "@@@@@" Then
                sSQL += " AltriRischi_2 = Null,"
            Else
                sSQL += " AltriRischi_2 = '" & TogliApici(actRecord.altriRischi(1)) & "',"
            End If
            If actRecord.altriRischi(2) = "@@@@@" Then
                sSQL += " AltriRischi_3 = Null,"
            Else
                sSQL += " AltriRischi_3 = '" & TogliApici(actRecord.altriRischi(2)) & "',"
            End If
            If actRecord.altriRischi(3) = "@@@@@" Then
                sSQL += " AltriRischi_4 = Null,"
            Else
                sSQL += " AltriRischi_4 = '" & TogliApici(actRecord.altriRischi(3)) & "',"
            End If
            If actRecord.altriRischi(4) = "@@@@@" Then
                sSQL += " AltriRischi_5 = Null,"
            Else
                sSQL += " AltriRischi_5 = '" & TogliApici(actRecord.altriRischi(4)) & "',"
            End If
            If actRecord.mansGiudizio = "@@@@@" Then
                sSQL += " Mans_Giudizio = Null,"
            Else
                sSQL += " Mans_Giudizio = '" & TogliApici(actRecord.mansGiudizio) & "',"
            End If
            If actRecord.mansLimitazioni = "@@@@@" Then
                sSQL += " Mans_Limitazioni = Null,"
            Else
                sSQL += " Mans_Limitazioni = '" & TogliApici(actRecord.mansLimitazioni) & "',"
            End If
            If actRecord.mansPrescrizioni = "@@@@@" Then
                sSQL += " Mans_Prescrizioni = Null,"
            Else
                sSQL += " Mans_Prescrizioni = '" & TogliApici(actRecord.mansPrescrizioni) & "',"
            End If
            If actRecord.mansTipoGiudizio = -99 Then
                sSQL += " Mans_TipoGiudizio = 0,"
            Else
                sSQL += " Mans_TipoGiudizio = " & actRecord.mansTipoGiudizio.ToString & ","
            End If
            If actRecord.riGiudizio = "@@@@@" Then
                sSQL += " RI_Giudizio = Null,"
            Else
                sSQL += " RI_Giudizio = '" & TogliApici(actRecord.riGiudizio) & "',"
            End If
            ' riCondizioni is stored in the RI_Limitazioni column.
            If actRecord.riCondizioni = "@@@@@" Then
                sSQL += " RI_Limitazioni = Null,"
            Else
                sSQL += " RI_Limitazioni = '" & TogliApici(actRecord.riCondizioni) & "',"
            End If
            If actRecord.riPrescrizioni = "@@@@@" Then
                sSQL += " RI_Prescrizioni = Null,"
            Else
                sSQL += " RI_Prescrizioni = '" & TogliApici(actRecord.riPrescrizioni) & "',"
            End If
            If actRecord.riTipoGiudizio = -99 Then
                sSQL += " RI_TipoGiudizio = 0,"
            Else
                sSQL += " RI_TipoGiudizio = " & actRecord.riTipoGiudizio.ToString & ","
            End If
            If actRecord.commenti = "@@@@@" Then
                sSQL += " Commenti = Null,"
            Else
                sSQL += " Commenti = '" & TogliApici(actRecord.commenti) & "',"
            End If
            ' A missing Attivo (@@@@@) is stored as 'N' rather than Null.
            If actRecord.attivo = "@@@@@" Then
                sSQL += " Attivo = 'N',"
            Else
                sSQL += " Attivo = '" & TogliApici(actRecord.attivo) & "',"
            End If
            If actRecord.mod_data = #1/1/1900# Then
                sSQL += " LastMod_Data = Null,"
            Else
                sSQL += " LastMod_Data = " & _db.ScriviData(actRecord.mod_data.ToString) & ","
            End If
            If actRecord.mod_user = "@@@@@" Then
                ' This last assignment has no trailing comma because the WHERE clause follows
                ' directly.
                sSQL += " LastMod_User = Null"
            Else
                sSQL += " LastMod_User = '" & TogliApici(actRecord.mod_user) & "'"
            End If
            ' Codice only selects the row and is never changed; archive 3 and code 17 end the
            ' statement with WHERE Archivio = 3 AND Codice = 17.
            sSQL += " WHERE Archivio = " & _indiceArchivio.ToString
            sSQL += " AND Codice = " & actRecord.codice.ToString

            'comando trans gestito da chiamante??
            If flagTransazioneLoc = True Then
                _db.TransBegin(False)
                localTrans = True
            End If

            ' The affected-row count is kept so it can be returned; zero means no row had that
            ' archive and code, and that case is reported as -1.
            result = _db.EseguiComando(sSQL)
            If result <= 0 Then
                If flagTransazioneLoc And localTrans Then
                    _db.TransRollBack()
                    localTrans = False
                End If
                Return -1
            Else
                If flagTransazioneLoc And localTrans Then
                    _db.TransCommit()
                    ' Clearing localTrans after commit or rollback keeps the Catch branch from
                    ' ending the transaction again.
                    localTrans = False
                End If
                Return result
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Rolls back only a transaction that was opened here and is still open.
            If flagTransazioneLoc And localTrans Then _db.TransRollBack()
            Return -1
        End Try

    End Function

End Class
