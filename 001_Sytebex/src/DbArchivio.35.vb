' Updates companies' next-visit start date, reports who last changed a record, and builds cached
' SQL filter fragments for a company and its descendant companies. SetDitteProxScadenza reads each
' company and its workers' next-visit dates through Table_Ditte_Get, GetElencoCodici and
' GetAttributo. It then writes every change inside one transaction that opens only when the first
' update is needed. Throughout, #1/1/1900# stands for "no date". ShowControlloInfo maps a record
' kind to a table and reads that row's last-modification fields for the current archive.
' FiltroDiscendentiDitta fills two shared dictionaries, ElencoDiscendentiDitta reads the list
' dictionary, and ResettaDiscendentiDitta empties both.
Partial Public Class DbArchivio

#Region "Methods X AutoControlliDitta"


    ''' <summary>
    ''' tipoCalcoloProxScad picks where the new date comes from. "input" uses inputProxScadenza.
    ''' "visitaPrevalente" uses the most frequent next-visit date among the company's workers.
    ''' "visitaPrima" uses the earliest of those dates. Companies whose computed date stays
    ''' #1/1/1900# are left unchanged.
    ''' </summary>
    Friend Sub SetDitteProxScadenza(ByVal elencoCodici As List(Of Integer), ByVal tipoCalcoloProxScad As String, _
                                    Optional ByVal inputProxScadenza As Date = #1/1/1900#)
        ' flagTransaction records whether a transaction is open, so that it is begun once,
        ' committed once after the loop, and rolled back on failure.
        Dim flagTransaction As Boolean = False
        Dim outPut As Integer = -1
        Try
            For Each idDitta As Integer In elencoCodici
                Dim recordDitta As New Record_Ditte
                Dim nuovaDataVisiteInizio As Date = #1/1/1900#
                recordDitta = Table_Ditte_Get(idDitta, True)

                ' A code of 0 or less means the company was not found, so it is skipped.
                If recordDitta.codice > 0 Then
                    ' An unknown calculation type leaves through Case Else before any update,
                    ' because the type is the same for every company.
                    Select Case tipoCalcoloProxScad
                        Case "input"
                            nuovaDataVisiteInizio = inputProxScadenza
                        Case "visitaPrevalente"
                            ' cerco la data prevalente

                            Dim elencoLavoratori As List(Of Integer) = New List(Of Integer)
                            ' Row 0 holds a date as text and row 1 holds its count as text. indice
                            ' is the last used column, and -1 means the table is empty.
                            Dim elencoDatePrevalenti(,) As String ' storico delle date prevalenti
                            Dim indice As Integer = -1
                            Dim nOccorrenze As Integer = 0

                            ' Gets the codes of the company's workers, then reads each worker's
                            ' next-visit date as a string.
                            elencoLavoratori = GetElencoCodici("ElencoLavoratoriDitta", idDitta, #1/1/1900#, #1/1/1900#, "", False)

                            For Each IdLav As Integer In elencoLavoratori
                                Dim dataVisita As String = ""
                                dataVisita = GetAttributo("L_dataProxVisitaMedica", IdLav, #1/1/1900#, #1/1/1900#, "", 0)

                                ' data prox visita: se non c'è , va inserita manualmente. 
                                If IsDate(dataVisita) Then
                                    ' A date that is not after the sentinel counts as missing and
                                    ' is ignored.
                                    If CDate(dataVisita) > #1/1/1900# Then
                                        'conto le occorrenze della data                            
                                        Dim trovataOccorrenza As Boolean = False

                                        ' Dates are matched as text. A hit adds one to that
                                        ' column's count; a miss appends a new column with count
                                        ' "1".
                                        If indice >= 0 Then
                                            For j As Integer = 0 To indice
                                                If dataVisita = elencoDatePrevalenti(0, j) Then
                                                    elencoDatePrevalenti(1, j) = CStr(CInt(elencoDatePrevalenti(1, j)) + 1)
                                                    trovataOccorrenza = True
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                        If Not trovataOccorrenza Then
                                            indice += 1
                                            ' ReDim Preserve may only grow the last dimension,
                                            ' which is why the layout is (field, index) rather
                                            ' than (index, field).
                                            ReDim Preserve elencoDatePrevalenti(1, indice)
                                            elencoDatePrevalenti(0, indice) = dataVisita
                                            elencoDatePrevalenti(1, indice) = "1"
                                        End If
                                    End If
                                End If
                            Next

                            ' ora potrei cercare la data prevalente

                            For i As Integer = 0 To indice
                                ' The strict > keeps the first date that reaches the highest
                                ' count. With dates A, B, A, B in worker order, both counts are 2
                                ' and A is chosen.
                                If CInt(elencoDatePrevalenti(1, i)) > nOccorrenze Then
                                    nOccorrenze = CInt(elencoDatePrevalenti(1, i))
                                    nuovaDataVisiteInizio = CDate(elencoDatePrevalenti(0, i))
                                End If
                            Next

                        ' Keeps the smallest valid date. The sentinel test on the current value
                        ' lets the first valid date seed the minimum.
                        Case "visitaPrima" ' la data + piccola 
                            Dim elencoLavoratori As List(Of Integer) = New List(Of Integer)

                            elencoLavoratori = GetElencoCodici("ElencoLavoratoriDitta", idDitta, #1/1/1900#, #1/1/1900#, "", False)

                            For Each IdLav As Integer In elencoLavoratori
                                Dim dataVisita As String = ""
                                dataVisita = GetAttributo("L_dataProxVisitaMedica", IdLav, #1/1/1900#, #1/1/1900#, "", 0)

                                ' data prox visita: se non c'è , va inserita manualmente. 
                                If IsDate(dataVisita) Then
                                    Dim dt1 As Date = CDate(dataVisita)
                                    If dt1 > #1/1/1900# Then
                                        ' Or evaluates both sides, which is harmless here because
                                        ' both are plain date comparisons.
                                        If nuovaDataVisiteInizio = #1/1/1900# Or dt1 < nuovaDataVisiteInizio Then
                                            nuovaDataVisiteInizio = dt1
                                        End If
                                    End If
                                End If
                            Next
                        ' Exit Sub skips the commit, but no transaction can be open yet, because
                        ' this branch is reached on the first company found.
                        Case Else
                            Exit Sub
                    End Select
                    ' Only companies that got a real date are stamped with today's date and the
                    ' current user's CF, and then written.
                    If nuovaDataVisiteInizio <> #1/1/1900# Then
                        recordDitta.visite_inizio = nuovaDataVisiteInizio
                        recordDitta.mod_data = Now.Date
                        recordDitta.mod_user = FunzioniLoc.actUser.CF

                        ' The transaction opens lazily, so a run that changes nothing never
                        ' touches it.
                        If Not flagTransaction Then
                            _db.TransBegin(False)
                            flagTransaction = True
                        End If
                        outPut = Table_Ditte_Update(recordDitta, False)
                        ' A failed update (result 0 or less) rolls back every earlier update in
                        ' the run and stops the loop, so no partial set is committed.
                        If outPut <= 0 Then
                            _db.TransRollBack()
                            flagTransaction = False
                            Exit For
                        End If
                    End If
                End If
            Next
            If flagTransaction Then
                _db.TransCommit()
                flagTransaction = False
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Any exception after the transaction opened undoes all updates made so far.
            If flagTransaction Then _db.TransRollBack()
        End Try
    End Sub


#End Region
#Region "Methods X mostrare info Ultima modifica"

    ''' <summary>
    ''' tipo selects the table. An unrecognised tipo returns silently with no message. The query is
    ''' filtered by the current archive index and codice, both integers joined into the SQL.
    ''' </summary>
    Public Sub ShowControlloInfo(ByVal tipo As String, ByVal codice As Integer)
        Dim curs As DataAccess.cursore
        Dim chiamante As String
        Dim dataModifica As Date = #1/1/1900#
        Dim flagLogin As String = ""
        Dim frase As String = ""
        Dim userID As String = ""
        Try
            chiamante = "SELECT LastMod_Data, LastMod_User FROM"
            Select Case tipo
                Case "Ditta"
                    chiamante = chiamante & " a_Ditte"
                Case "D_Allegato"
                    chiamante = chiamante & " a_Ditte_Allegati"
                Case "D_Gruppo"
                    chiamante = chiamante & " a_Ditte_Gruppi"
                Case "D_Mansione"
                    chiamante = chiamante & " a_Ditte_Mansioni"
                Case "D_Nota"
                    chiamante = chiamante & " a_Ditte_Note"
                Case "D_Sopralluogo"
                    chiamante = chiamante & " a_Ditte_Sopralluoghi"
                Case "Lavoratore"
                    chiamante = chiamante & " a_Lav"
                Case "L_Accertamento"
                    chiamante = chiamante & " a_Lav_AccertRichiesti"
                Case "L_Allegato"
                    chiamante = chiamante & " a_Lav_Allegati"
                Case "L_Anagrafica"
                    chiamante = chiamante & " a_Lav_Anagrafica"
                Case "L_AnamFam"
                    chiamante = chiamante & " a_Lav_AnamFam"
                Case "L_AnamFis"
                    chiamante = chiamante & " a_Lav_AnamFis"
                Case "L_AnamLav"
                    chiamante = chiamante & " a_Lav_AnamLav"
                Case "L_AnamPatRem"
                    chiamante = chiamante & " a_Lav_AnamPatRem"
                Case "L_Diario"
                    chiamante = chiamante & " a_Lav_DiarioAssist"
                Case "L_Esame"
                    chiamante = chiamante & " a_Lav_Esami"
                Case "L_Giudizio"
                    chiamante = chiamante & " a_Lav_Giudizi"
                Case "L_Infortunio"
                    chiamante = chiamante & " a_Lav_Infortuni"
                Case "L_Nota"
                    chiamante = chiamante & " a_Lav_Note"
                Case "L_Vaccinazione"
                    chiamante = chiamante & " a_Lav_Vaccinazioni"
                Case "L_Visita"
                    chiamante = chiamante & " a_Lav_Visite"
                Case Else
                    Exit Sub
            End Select

            chiamante = chiamante & " WHERE Archivio = " & CStr(Me._indiceArchivio)
            chiamante = chiamante & " AND Codice = " & CStr(codice)

            curs = _db.Query(chiamante)
            ' Null columns keep their defaults, the sentinel date and an empty login, and these
            ' later produce the "unknown" wording.
            If Not curs.Eof Then
                If curs("LastMod_Data").IsNull = False Then dataModifica = CDate(curs("LastMod_Data").Valore)
                If curs("LastMod_User").IsNull = False Then flagLogin = CStr(curs("LastMod_User").Valore)
            End If
            curs.Chiudi()

            frase = "Ultima modifica effettuata in data "

            ' The sentinel means no row was found or LastMod_Data was null.
            If dataModifica = #1/1/1900# Then 'data sconosciuta
                frase = frase & "sconosciuta"
            Else
                frase = frase & dataModifica.ToShortDateString
            End If
            frase = frase & vbCrLf

            If flagLogin <> "" Then
                ' The stored value is a login key, which systemDB resolves to a display name. An
                ' empty result falls through to "unidentified user".
                userID = systemDB.GetUserName(flagLogin)
            End If
            If userID = "" Then
                frase = frase & "da un utente non identificato"
            Else
                frase = frase & "dall'utente " & userID
            End If

            Messaggio(TipoMsg.Info, frase)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub


#End Region
#Region "Methods X Discendenze"
    ''' <summary>
    ''' Empties both descendant caches, so the next filter or list request rebuilds its results with
    ''' GetElencoCodici.
    ''' </summary>
    Private Sub ResettaDiscendentiDitta()
        Try
            _discendentiDitta.Clear()
            _elencoDiscendentiDitta.Clear()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the cached list of codes for one company, filling the cache through
    ''' FiltroDiscendentiDitta on a miss. If the filter comes back as " = 0", which is the error
    ''' value, an empty list is returned.
    ''' </summary>
    Private Function ElencoDiscendentiDitta(ByVal codice As Integer) As List(Of Integer)
        Dim elencoDitte As List(Of Integer) = New List(Of Integer)
        Try
            elencoDitte.Clear()
            If _elencoDiscendentiDitta.ContainsKey(codice) Then
                elencoDitte = _elencoDiscendentiDitta(codice)
            Else
                Dim elenco As String = FiltroDiscendentiDitta(codice)
                ' The single-code call to FiltroDiscendentiDitta adds an entry for codice to
                ' _elencoDiscendentiDitta as a side effect, so the lookup is repeated afterwards.
                If elenco <> " = 0" Then
                    If _elencoDiscendentiDitta.ContainsKey(codice) Then elencoDitte = _elencoDiscendentiDitta(codice)
                End If
            End If
            Return elencoDitte
        Catch ex As Exception
            ExceptionMessage(ex)
            elencoDitte.Clear()
            Return elencoDitte
        End Try
    End Function


    ''' <summary>
    ''' Wraps one code in a list so that it shares the cache and format of the list overload.
    ''' </summary>
    Private Function FiltroDiscendentiDitta(ByVal codice As Integer) As String
        Dim elenco As List(Of Integer) = New List(Of Integer)
        Dim outPutStringa As String = ""

        Try
            elenco.Add(codice)
            outPutStringa = FiltroDiscendentiDitta(elenco)
            Return outPutStringa
        Catch ex As Exception
            ExceptionMessage(ex)
            Return " = 0"
        End Try

    End Function

    ''' <summary>
    ''' Returns an SQL fragment for a code column: " = n" for one code or " IN (a, b, ...)" for
    ''' several. The result is cached under a key made from the sorted input codes.
    ''' </summary>
    Private Function FiltroDiscendentiDitta(ByVal elencoCodici As List(Of Integer)) As String
        Dim stringa As String = ""
        Dim elencoTemp As String = ""
        Dim elencoTempCodiciExded As List(Of Integer) = New List(Of Integer)
        Try
            ' An empty input yields " = 0", the same value returned on error.
            If elencoCodici.Count = 0 Then Return " = 0"
            If elencoCodici.Count = 1 Then
                Dim temp As Integer = elencoCodici(0)
                stringa = temp.ToString
            Else
                ' Sorting makes the key independent of input order: [7, 3] and [3, 7] both map to
                ' "3, 7". The caller's list is sorted in place.
                elencoCodici.Sort()
                For Each elemento As Integer In elencoCodici ' elenco ordinato
                    If stringa <> "" Then stringa = stringa & ", "
                    stringa = stringa & elemento.ToString
                Next
            End If

            If _discendentiDitta.ContainsKey(stringa) Then
                elencoTemp = _discendentiDitta(stringa)
            Else

                ' The system parameter SysContaLavLivelliInf set to "S" widens the codes to
                ' include descendant companies. Otherwise the input codes are used as they are,
                ' for example [3, 7] becomes " IN (3, 7)".
                If FunzioniLoc.systemDB(DbSistema.ParamType.SysContaLavLivelliInf) = "S" Then
                    elencoTempCodiciExded = GetElencoCodici("ElencoDitteConDiscendenti", elencoCodici, #1/1/1900#, #1/1/1900#, "", False)
                Else
                    elencoTempCodiciExded = elencoCodici
                End If

                ' A single resulting code uses "=" instead of an IN list. The expanded list keeps
                ' the order in which GetElencoCodici returned it.
                If elencoTempCodiciExded.Count = 1 Then
                    Dim temp As Integer = elencoTempCodiciExded(0)
                    elencoTemp = " = " & temp.ToString
                Else

                    For Each elemento As Integer In elencoTempCodiciExded 'no ordine
                        If elencoTemp <> "" Then elencoTemp = elencoTemp & ", "
                        elencoTemp = elencoTemp & elemento.ToString
                    Next
                    elencoTemp = " IN (" & elencoTemp & ")"
                End If

                ' Add throws on a duplicate key, but it is reached only after ContainsKey returned
                ' False for stringa.
                _discendentiDitta.Add(stringa, elencoTemp)                     ' stringa = elenco iniziale, elencoTemp = elenco discendenti
                ' The code-list cache is keyed by a single company code, so it is filled only for
                ' single-code requests.
                If elencoCodici.Count = 1 Then _elencoDiscendentiDitta.Add(elencoCodici(0), elencoTempCodiciExded)
            End If

            Return elencoTemp
        Catch ex As Exception
            ExceptionMessage(ex)
            Return " = 0"
        End Try
    End Function
#End Region

End Class
