' Builds the data for the printed list of workers exposed to a given risk, grouped by company. The
' list function fills the header record with heading text, title and risk subtitle, then calls the
' row function once per company code. The row function appends a heading row, a company data row,
' a column heading row and one row per matching worker. A shared row counter runs across companies
' and a group number rises by one per company. Both return 1 on success and a negative value on
' error. Two small helpers turn an "S" flag into localized yes/no text or a printed mark.
Imports Sytebex.GestioneDB
Partial Module FunzioniStampa

    ''' <summary>
    ''' Ritorna SI se è true, NO altrimenti
    ''' </summary>
    ''' <param name="checkResult">Stringa S (o true, non considera la differenza)</param>
    ''' <returns></returns>
    ''' <remarks>in caso di errore ritorna NO</remarks>
    Friend Function convertSN(ByVal checkResult As String) As String
        Try
            ' Only the exact value "S" gives the yes text; any other value, including Nothing,
            ' gives the no text.
            If (checkResult = "S") Then
                Return systemDB.VociLingua(4569, "Si")
            Else
                Return systemDB.VociLingua(4570, "No")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
            ' Plain literal with no language lookup, since the lookup itself may be what failed.
            Return "No"
        End Try
    End Function

    ''' <summary>
    ''' Turns an "S" flag into "X" and anything else into a single space, so the printed field keeps
    ''' the same one-character width either way.
    ''' </summary>
    Private Function convertXb(ByVal checkResult As String) As String
        Try
            If (checkResult = "S") Then
                Return "X"
            Else
                Return " "
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
            Return " "
        End Try
    End Function

    '***********************************************************
    '**                                                       **
    '**                                                       **
    '**                                                       **
    '**   SEZIONE RIEPILOGO SANITARIO                         **
    '**                                                       **
    '**                                                       **
    '**                  CREAZIONE DELLA STAMPA DEL RIEPILOGO SANITARIO 
    '**                 STAMPA DI UNA DITTA 
    '***********************************************************

    Private Function riempiTab_RegEsposti_Elenco(ByRef actStampa As Record_Stampa_Tes, ByVal rischio As String, ByVal elencoDitte As List(Of Integer)) As Integer
        Dim data As String()
        Dim tempInt As Integer
        Dim numRiga As Integer = 0
        Dim numGruppo As Integer = 0
        Dim ret As Integer

        Try
            ' legge i dati della ditta 
            data = GetIntestazione(TipoStampa.ditta_registroEsposti_Elenco)
            ' The first three heading strings go into text slots 20 to 22, each cut to 100
            ' characters.
            actStampa.testo(20) = Left(data(0), 100)
            actStampa.testo(21) = Left(data(1), 100)
            actStampa.testo(22) = Left(data(2), 100)

            ' Slot 11 is set only when the system parameter is "S"; otherwise it keeps whatever
            ' value it already had.
            If (systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S") Then actStampa.testo(11) = "X"

            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.VociLingua(4545, "Elenco degli Esposti"), 200)

            Dim sSottoTipo As String
            ' The two known risk keys get localized labels; any other risk value is printed as it
            ' was passed, e.g. "(Rischio: rumore)".
            Select Case rischio
                Case "isCancerogeno"
                    sSottoTipo = "(" & systemDB.VociLingua(4546, "Rischio") & ": " & systemDB.VociLingua(5432, "Esp. a cancerogeni") & ")"
                Case "isChimico"
                    sSottoTipo = "(" & systemDB.VociLingua(4546, "Rischio") & ": " & systemDB.VociLingua(5433, "Esp. a chimici") & ")"
                Case Else
                    sSottoTipo = "(" & systemDB.VociLingua(4546, "Rischio") & ": " & rischio & ")"
            End Select

            actStampa.testo(0) = Left(systemDB.VociLingua(4547, "Elenco degli Esposti"), 100)
            actStampa.testo(1) = Left(sSottoTipo, 100)

            'riempo tutti buchi con i dati.
            For Each codDitta As Integer In elencoDitte
                ' numRiga is passed by reference, so row numbers continue across companies: a
                ' first company with 2 workers uses rows 1 to 5 (3 fixed rows plus 2), and the
                ' next starts at 6. The first company is group 0.
                tempInt = riempiTab_RegEsposti_Elenco_Righe(actStampa, numRiga, numGruppo, rischio, codDitta)
                ' se c'è un errore esce prima 
                If tempInt < 0 Then
                    ret = tempInt
                    ' Leaving the Try skips the success value, so the negative code is returned.
                    ' Later companies are not processed, and rows already added stay in actStampa.
                    Exit Try
                End If

                numGruppo += 1
            Next

            ' An empty company list also returns 1, with the header filled and no rows.
            ret = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ret = -1
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' La tabella "Tab_RegEsposti_Elenco"
    ''' </summary>
    ''' <param name="actStampa"></param>
    ''' <param name="numRiga"></param>
    ''' <param name="numGruppo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function riempiTab_RegEsposti_Elenco_Righe(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal rischio As String, ByVal codiceDitta As Integer) As Integer
        Dim daStampare As New Record_Stampa_Det
        Dim dataRecord As New Record_Ditte
        Dim dataLav As String()
        Dim lavorazioni As New List(Of Integer)

        Dim tot As String = ""
        Dim note As String = ""

        Dim temp As Record_Lav
        Dim tempInt As Integer

        Try
            ' Reset clears the fields set for the previous row, because the same daStampare object
            ' is used for every row.
            daStampare.Reset(True)
            daStampare.gruppo = numGruppo
            numRiga += 1
            daStampare.riga = numRiga
            ' Type "G" is set only on heading rows; data rows are left with the type that Reset
            ' gives them.
            daStampare.tipo = "G"

            daStampare.ore(5) = Left(systemDB.VociLingua(5270, "Azienda/Reparto"), 200)
            daStampare.ore(6) = Left(systemDB.VociLingua(4533, "ASL"), 200)
            daStampare.ore(7) = Left(systemDB.VociLingua(4534, "Comune - Provincia"), 200)

            actStampa.elencoRighe.Add(daStampare)

            ' If no company record is found (codice 0), slots 1 and 2 stay Nothing, so the ASL and
            ' town columns get no company data.
            ReDim dataLav(2)
            ' Both date arguments use the fixed 1/1/1900 value, as in every attribute lookup in
            ' this function.
            dataLav(0) = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
            dataRecord = archivioDB.Table_Ditte_Get(codiceDitta, False)
            If Not dataRecord.codice = 0 Then
                dataLav(1) = dataRecord.ul_asl
                dataLav(2) = dataRecord.s_comune & " - " & dataRecord.s_provincia
            End If

            daStampare.Reset(True)
            daStampare.gruppo = numGruppo
            numRiga += 1
            daStampare.riga = numRiga

            ' Company data uses columns 5 to 7 and worker data uses columns 0 to 4, so both kinds
            ' of row share one record layout.
            daStampare.ore(5) = Left(dataLav(0), 200)
            daStampare.ore(6) = Left(dataLav(1), 200)
            daStampare.ore(7) = Left(dataLav(2), 200)

            actStampa.elencoRighe.Add(daStampare)

            daStampare.Reset(True)
            daStampare.gruppo = numGruppo
            numRiga += 1
            daStampare.riga = numRiga
            daStampare.tipo = "G"

            daStampare.ore(0) = Left(systemDB.VociLingua(4535, "Nome"), 200)
            daStampare.ore(1) = Left(systemDB.VociLingua(4536, "Sex"), 200)
            daStampare.ore(2) = Left(systemDB.VociLingua(4537, "Data nasc."), 200)
            daStampare.ore(3) = Left(systemDB.VociLingua(4538, "Mansione"), 200)
            daStampare.ore(4) = Left(systemDB.VociLingua(4548, "Data ultima visita"), 200)

            actStampa.elencoRighe.Add(daStampare)

            ' Gets the worker codes for this company that match the risk. An empty list leaves the
            ' group with only its three fixed rows.
            lavorazioni = archivioDB.GetElencoCodici("ElencoLavoratoriDittaConRischio", codiceDitta, #1/1/1900#, #1/1/1900#, rischio, True)
            ' per ogni lavorazione...
            For Each tempInt In lavorazioni
                ' legge i dati della lavorazione 
                temp = New Record_Lav
                ' The record just created is replaced by the one returned for this worker code.
                temp = archivioDB.Table_Lav_Get(tempInt, False)

                ReDim dataLav(4)
                dataLav(0) = temp.nome
                dataLav(1) = temp.sesso
                dataLav(2) = temp.n_data
                dataLav(3) = archivioDB.GetAttributo("L_mansione", tempInt, #1/1/1900#, #1/1/1900#, "", 0)
                dataLav(4) = archivioDB.GetAttributo("L_dataUltimaVisita", tempInt, #1/1/1900#, #1/1/1900#, "", 0)

                daStampare.Reset(True)
                daStampare.gruppo = numGruppo
                numRiga += 1
                daStampare.riga = numRiga

                daStampare.ore(0) = Left(dataLav(0), 200)
                daStampare.ore(1) = Left(dataLav(1), 200)
                daStampare.ore(2) = Left(dataLav(2), 200)
                daStampare.ore(3) = Left(dataLav(3), 200)
                daStampare.ore(4) = Left(dataLav(4), 200)

                actStampa.elencoRighe.Add(daStampare)
            Next 'ogni Lavoratore

            ' The caller treats any value below zero as an error and stops.
            Return 1
        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try
    End Function

End Module
