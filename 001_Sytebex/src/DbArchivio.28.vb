' Reads and inserts rows of three worker tables: a_Lav_AnamLav, a_Lav_AnamPatRem and
' a_Lav_DiarioAssist. Each has a Get/Insert pair scoped to the current archive through
' _indiceArchivio. Each Get resets a record with Reset(flagDefault) and copies in only the
' non-null columns of the first matching row. On an exception a Get returns a freshly reset record
' instead of throwing. Each Insert takes a new code from GetNewCodice, builds a positional INSERT
' where the empty markers "@@@@@", -99 and 1/1/1900 mostly become SQL Null, and returns the new
' code or -1. With flagTransazioneLoc True an Insert opens its own transaction and rolls it back
' on any failed step; the AnamLav pair also reads and writes the linked risk list.
Partial Public Class DbArchivio

#Region "Table a_Lav_AnamLav"

    ''' <summary>
    ''' Returns the a_Lav_AnamLav row for the given code together with its risk list. The exam and
    ''' period arrays are then compacted so filled exams come first, and the medical visit, when
    ''' found, is moved to slot 0. flagDefault selects the empty markers used by Reset and by the
    ''' compaction: "@@@@@" and -99 when True, "" and 0 when False. When no row matches, the reset
    ''' record still goes through the compaction and reordering.
    ''' </summary>
    Public Function Table_LavAnamLav_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_AnamLav

        Dim result As New Record_Lav_AnamLav

        ' Slot of the visit exam in esami; -1 means none was found and 0 means it is already
        ' first, so only values above 0 trigger the swap.
        Dim Pos1 As Integer = -1
        Dim Cursore As DataAccess.cursore
        Dim Str As String
        ' PatoNomalgia and PerioNomalgia hold the exam text and period of slot 0 while it is
        ' swapped with the visit slot.
        Dim PatoNomalgia As String = ""
        Dim PerioNomalgia As Short = 0
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim cc As Integer

        Try

            ' inizializzazione valori di default del record
            result.Reset(flagDefault)

            ' The query is limited to the current archive and the given code; only the first row
            ' returned is read.
            Str = "SELECT * FROM a_Lav_AnamLav"
            Str = Str & " WHERE Archivio = " + _indiceArchivio.ToString
            Str = Str & " AND Codice = " & codice.ToString

            ' esecuzione query
            Cursore = _db.Query(Str)

            ' When no row matches, every field keeps its Reset value and elencoRischi is not
            ' loaded.
            If Not Cursore.Eof Then

                ' codice
                If Not Cursore.Campi("Codice").IsNull Then result.codice = CType(Cursore.Campi("Codice").Valore, Integer)

                ' lavoratore
                If Not Cursore.Campi("Lavoratore").IsNull Then result.codLav = CType(Cursore.Campi("Lavoratore").Valore, Integer)

                ' inizio
                If Not Cursore.Campi("Inizio").IsNull Then result.inizio = CType(Cursore.Campi("Inizio").Valore, Date)

                ' fine
                If Not Cursore.Campi("Fine").IsNull Then result.fine = CType(Cursore.Campi("Fine").Valore, Date)

                ' codice ditta
                If Not Cursore.Campi("Ditta").IsNull Then result.codDitta = CType(Cursore.Campi("Ditta").Valore, Integer)

                ' descr ditta
                If Not Cursore.Campi("DittaDescr").IsNull Then result.descrDitta = Cursore.Campi("DittaDescr").Valore.ToString()

                ' mansione
                If Not Cursore.Campi("Mansione").IsNull Then result.mansione = Cursore.Campi("Mansione").Valore.ToString()

                ' sede
                If Not Cursore.Campi("Sede").IsNull Then result.sede = Cursore.Campi("Sede").Valore.ToString()

                ' Postazione
                If Not Cursore.Campi("Postazione").IsNull Then result.postazione = Cursore.Campi("Postazione").Valore.ToString()

                ' Responsabile
                If Not Cursore.Campi("Responsabile").IsNull Then result.responsabile = Cursore.Campi("Responsabile").Valore.ToString()

                ' Email
                If Not Cursore.Campi("Email").IsNull Then result.email = Cursore.Campi("Email").Valore.ToString()

                ' gruppo
                If Not Cursore.Campi("Gruppo").IsNull Then result.codGruppo = CType(Cursore.Campi("Gruppo").Valore, Integer)

                ' codContratto
                If Not Cursore.Campi("CodContratto").IsNull Then result.codContratto = CType(Cursore.Campi("CodContratto").Valore, Short)

                ' codOrario
                If Not Cursore.Campi("CodOrario").IsNull Then result.codOrario = CType(Cursore.Campi("CodOrario").Valore, Short)

                ' altraExp
                If Not Cursore.Campi("AltraExp").IsNull Then result.altraExp = Cursore.Campi("AltraExp").Valore.ToString()

                ' esame, periodo
                For i = 1 To 12
                    ' Esame_1..Esame_12 and Periodo_1..Periodo_12 map to zero-based slots 0..11; a
                    ' null column leaves the Reset value in that slot.
                    If Not Cursore.Campi("Esame_" + i.ToString).IsNull Then result.esami(i - 1) = Cursore.Campi("Esame_" + i.ToString).Valore.ToString()
                    If Not Cursore.Campi("Periodo_" + i.ToString).IsNull Then result.periodi(i - 1) = CType(Cursore.Campi("Periodo_" + i.ToString).Valore, Short)
                Next i

                ' esposizione
                For j = 1 To 30
                    ' Esposizione_1..Esposizione_30 map to slots 0..29.
                    If Not Cursore.Campi("Esposizione_" + j.ToString).IsNull Then result.esposizione(j - 1) = Cursore.Campi("Esposizione_" + j.ToString).Valore.ToString()
                Next j

                ' Commenti
                If Not Cursore.Campi("Commenti").IsNull Then result.commenti = Cursore.Campi("Commenti").Valore.ToString()

                ' attivo
                If Not Cursore.Campi("Attivo").IsNull Then result.attivo = Cursore.Campi("Attivo").Valore.ToString()

                ' data ultima modifica
                If Not Cursore.Campi("LastMod_Data").IsNull Then result.mod_data = CType(Cursore.Campi("LastMod_Data").Valore, Date)

                ' utente ultima modifica
                If Not Cursore.Campi("LastMod_User").IsNull Then result.mod_user = Cursore.Campi("LastMod_User").Valore.ToString()

                ' rischi associati al lavoratore
                result.elencoRischi = Table_Rischi_Elenco_Get("L", codice, flagDefault)

            End If

            ' The cursor is closed before the post-processing below, which works only on the
            ' in-memory record.
            Cursore.Chiudi()

            ' Removes empty exam slots ("" or "@@@@@") by walking from slot 11 down to 0. When
            ' slot j is empty, slots j+1..11 shift one place left and slot 11 gets the empty
            ' markers. The slots after j are already compacted by then, so one pass is enough.
            ' Example: A, "", B, then empties; at j=1 B moves into slot 1, giving A, B, then
            ' empties.
            For j = 11 To 0 Step -1

                If result.esami(j) = "" Or result.esami(j) = "@@@@@" Then

                    ' Exam and period move together so each period stays paired with its exam; for
                    ' j=11 this loop does not run and only the last slot is reset.
                    For k = j To 10
                        result.esami(k) = result.esami(k + 1)
                        result.periodi(k) = result.periodi(k + 1)
                    Next k

                    ' The vacated last slot gets the same empty markers Reset uses for the chosen
                    ' flagDefault, so later checks on "" or "@@@@@" keep working.
                    If flagDefault Then
                        result.esami(11) = "@@@@@"
                        result.periodi(11) = -99
                    Else
                        result.esami(11) = ""
                        result.periodi(11) = 0
                    End If

                End If

                ' A slot that is still empty after the shift gets the empty period marker, so no
                ' period stays attached to a blank exam. For example, a period of 12 left on a
                ' blank slot becomes -99 or 0.
                If result.esami(j) = "" Or result.esami(j) = "@@@@@" Then
                    If flagDefault Then
                        result.periodi(j) = -99
                    Else
                        result.periodi(j) = 0
                    End If
                End If

            Next j

            ' RICERCA POS. DELLA VISITA MEDICA NELL'ELENCO ESAMI
            For cc = 0 To 11
                ' First search is an exact match with both sides lowercased, against the text
                ' returned by systemDB.VociLingua(4061, "Visita medica"); the first matching slot
                ' wins.
                If result.esami(cc).ToLower = systemDB.VociLingua(4061, "Visita medica").ToLower Then
                    Pos1 = cc
                    Exit For
                End If
            Next cc

            ' Fallback when there is no exact match: the first exam whose text starts with
            ' "visita", ignoring case under the current culture (the culture argument is Nothing).
            If Pos1 < 0 Then
                For cc = 0 To 11
                    If result.esami(cc).StartsWith("visita", True, Nothing) Then
                        Pos1 = cc
                        Exit For
                    End If
                Next cc
            End If

            ' SE LA VISITA MEDICA NON E' IN PRIMA POSIZIONE LA PORTO IN PRIMA POSIZIONE
            If Pos1 > 0 Then

                ' Swaps slot 0 with the visit slot, periods included. Example: visit at slot 3 and
                ' X at slot 0 become visit at 0 and X at 3, while other slots are untouched.
                PatoNomalgia = result.esami(0) : PerioNomalgia = result.periodi(0)
                result.esami(0) = result.esami(Pos1) : result.periodi(0) = result.periodi(Pos1)
                result.esami(Pos1) = PatoNomalgia : result.periodi(Pos1) = PerioNomalgia

            End If

            Table_LavAnamLav_Get = result


        Catch ex As Exception

            ' Any exception is reported through ExceptionMessage and a reset record is returned,
            ' so callers never get a partly filled record. A failure cannot be told apart from a
            ' missing row by the result alone.
            ExceptionMessage(ex)
            result.Reset(flagDefault)
            Table_LavAnamLav_Get = result

        End Try

    End Function

    ''' <summary>
    ''' Inserts actRecord as a new row under a newly generated code, then writes its risk list and
    ''' updates the worker with AggiornaLavoratore. Returns the new code, or -1 if code generation,
    ''' any of the three writes, or an exception fails. With flagTransazioneLoc the three writes
    ''' share one transaction and are undone together. flagAggiornaControllo is only passed on to
    ''' AggiornaLavoratore.
    ''' </summary>
    Public Function Table_LavAnamLav_Insert(ByVal actRecord As Record_Lav_AnamLav, Optional ByVal flagTransazioneLoc As Boolean = False, Optional ByVal flagAggiornaControllo As Boolean = True) As Integer

        Dim Str As String
        ' True only while this call has its own transaction open; it gates every rollback and the
        ' commit, so nothing is committed or rolled back here when flagTransazioneLoc is False.
        Dim esito As Boolean = False
        Dim i As Integer

        Try

            ' codice
            actRecord.codice = GetNewCodice("a_Lav_AnamLav")
            ' A negative code means GetNewCodice failed; nothing has been written and no
            ' transaction is open yet, so the function just returns -1.
            If actRecord.codice < 0 Then
                Table_LavAnamLav_Insert = -1
                Exit Function
            End If

            ' The statement has no column list, so values must be appended in the table's column
            ' order, with Postazione, Responsabile and Email last. This differs from the order the
            ' Get reads them in. Adding or moving a column means changing this sequence.
            Str = "INSERT INTO a_Lav_AnamLav VALUES ("

            ' indice archivio
            Str = Str + _indiceArchivio.ToString + ","
            ' codice
            Str = Str + actRecord.codice.ToString + ","
            ' lavoratore
            Str = Str + actRecord.codLav.ToString + ","

            ' inizio
            If actRecord.inizio = #1/1/1900# Then
                ' The date 1/1/1900 is the empty marker and is written as Null; other dates go
                ' through _db.ScriviData on their string form.
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.inizio.ToString) + ","
            End If

            ' fine
            If actRecord.fine = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.fine.ToString) + ","
            End If

            ' codice ditta
            Str = Str + actRecord.codDitta.ToString + ","

            ' descr ditta
            If actRecord.descrDitta = "@@@@@" Then
                ' "@@@@@" marks an empty text and becomes Null; other text is wrapped in quotes
                ' after passing through TogliApici.
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.descrDitta) + "',"
            End If

            ' mansione
            If actRecord.mansione = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.mansione) + "',"
            End If

            ' sede
            If actRecord.sede = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.sede) + "',"
            End If

            ' gruppo
            Str = Str + actRecord.codGruppo.ToString + ","

            ' contratto
            If actRecord.codContratto = -99 Then
                ' For contract and schedule the -99 marker is stored as 1 rather than Null, unlike
                ' the other numeric markers.
                Str = Str + "1,"
            Else
                Str = Str + actRecord.codContratto.ToString + ","
            End If

            ' orario
            If actRecord.codOrario = -99 Then
                Str = Str + "1,"
            Else
                Str = Str + actRecord.codOrario.ToString + ","
            End If

            ' altraExp
            If actRecord.altraExp = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.altraExp) + "',"
            End If

            ' Esame, periodo
            For i = 0 To 11
                ' Each exam is followed by its period, matching the Esame_n, Periodo_n column
                ' pairs; a -99 period becomes Null.
                If actRecord.esami(i) = "@@@@@" Then
                    Str = Str + "Null,"
                Else
                    Str = Str + "'" + TogliApici(actRecord.esami(i)) + "',"
                End If
                If actRecord.periodi(i) = -99 Then
                    Str = Str + "Null,"
                Else
                    Str = Str + actRecord.periodi(i).ToString + ","
                End If

            Next i

            ' esposizione
            For i = 0 To 29
                If actRecord.esposizione(i) = "@@@@@" Then
                    Str = Str + "Null,"
                Else
                    Str = Str + "'" + TogliApici(actRecord.esposizione(i)) + "',"
                End If
            Next i

            ' commenti
            If actRecord.commenti = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.commenti) + "',"
            End If

            ' attivo
            Str = Str + "'" + TogliApici(actRecord.attivo) + "',"

            ' data ultima modifica
            If actRecord.mod_data = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.mod_data.ToString) + ","
            End If

            ' utente ultima modifica
            If actRecord.mod_user = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.mod_user) + "',"
            End If

            ' Postazione
            If actRecord.postazione = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.postazione) + "',"
            End If

            ' Responsabile 
            If actRecord.responsabile = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.responsabile) + "',"
            End If

            ' Email
            If actRecord.email = "@@@@@" Then
                ' Email is the last value, so both branches close the VALUES list with ")" instead
                ' of a comma.
                Str = Str + "Null)"
            Else
                Str = Str + "'" + TogliApici(actRecord.email) + "')"
            End If

            ' esecuzione comando
            If flagTransazioneLoc Then
                ' The transaction opens only after the statement is fully built, so failures
                ' before this point need no rollback.
                _db.TransBegin(False)
                esito = True
            End If

            ' A result of zero or less is treated as failure, meaning no row was inserted.
            If _db.EseguiComando(Str) <= 0 Then
                If flagTransazioneLoc And esito Then
                    _db.TransRollBack()
                    esito = False
                End If
                Table_LavAnamLav_Insert = -1
                Exit Function
            End If

            ' inserimento dei rischi associati al lavoratore
            If Table_Rischi_Elenco_Insert("L", actRecord.codice, actRecord.elencoRischi, False) <> 1 Then
                If flagTransazioneLoc And esito Then
                    _db.TransRollBack()
                    esito = False
                End If
                Table_LavAnamLav_Insert = -1
                Exit Function
            End If

            ' aggiornamento dei dati nella tabella dei lavoratori
            If AggiornaLavoratore(actRecord.codLav, False, flagAggiornaControllo) < 0 Then
                If flagTransazioneLoc And esito Then
                    _db.TransRollBack()
                    esito = False
                End If
                Table_LavAnamLav_Insert = -1
                Exit Function
            End If

            ' esito
            If flagTransazioneLoc And esito Then
                ' Commits only when this call opened the transaction; clearing esito means the
                ' Catch below cannot roll back an already committed transaction.
                _db.TransCommit()
                esito = False
            End If
            ' On success the generated code is returned; it was also assigned to actRecord.codice
            ' before the statement was built.
            Table_LavAnamLav_Insert = actRecord.codice

        Catch ex As Exception

            ExceptionMessage(ex)
            ' An exception after TransBegin rolls back; one raised before it finds esito still
            ' False and skips the rollback.
            If flagTransazioneLoc And esito Then _db.TransRollBack()
            Table_LavAnamLav_Insert = -1

        End Try

    End Function

#End Region

#Region "Table a_Lav_AnamPatRem"

    ''' <summary>
    ''' Returns the a_Lav_AnamPatRem row with the given code in the current archive, keeping
    ''' Reset(flagDefault) values for null columns or when no row matches.
    ''' </summary>
    Public Function Table_LavAnamPatRem_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_AnamPatRem

        Dim result As New Record_Lav_AnamPatRem
        Dim Cursore As DataAccess.cursore
        Dim Str As String

        Try

            ' inizializzazione valori di default del record
            result.Reset(flagDefault)

            Str = "SELECT * FROM a_Lav_AnamPatRem"
            Str = Str & " WHERE Archivio = " + _indiceArchivio.ToString
            Str = Str & " AND Codice = " & codice.ToString

            ' esecuzione query
            Cursore = _db.Query(Str)

            ' Columns are fetched by name, so their order in the table does not matter here,
            ' unlike in the positional insert.
            If Not Cursore.Eof Then
                ' codice
                If Not Cursore.Campi("Codice").IsNull Then result.codice = CType(Cursore.Campi("Codice").Valore, Integer)

                ' lavoratore
                If Not Cursore.Campi("Lavoratore").IsNull Then result.codLav = CType(Cursore.Campi("Lavoratore").Valore, Integer)

                ' Patologia
                If Not Cursore.Campi("Patologia").IsNull Then result.patologia = Cursore.Campi("Patologia").Valore.ToString()

                ' InAtto
                If Not Cursore.Campi("InAtto").IsNull Then result.inAtto = Cursore.Campi("InAtto").Valore.ToString()

                ' Compatibile Con Mansione
                If Not Cursore.Campi("Compatibile").IsNull Then result.compatibile = Cursore.Campi("Compatibile").Valore.ToString()

                ' Data Diagnosi
                If Not Cursore.Campi("DataDiagnosi").IsNull Then result.dataDiagnosi = CType(Cursore.Campi("DataDiagnosi").Valore, Date)

                ' Data Comunicazione Medico
                If Not Cursore.Campi("DataComunicazione").IsNull Then result.dataComunicazione = CType(Cursore.Campi("DataComunicazione").Valore, Date)

                ' data inizio
                If Not Cursore.Campi("DataInizio").IsNull Then result.dataInizio = CType(Cursore.Campi("DataInizio").Valore, Date)

                ' data fine
                If Not Cursore.Campi("DataFine").IsNull Then result.dataFine = CType(Cursore.Campi("DataFine").Valore, Date)

                ' età inizio
                If Not Cursore.Campi("EtaInizio").IsNull Then result.etaInizio = CType(Cursore.Campi("EtaInizio").Valore, Integer)

                ' Terapia
                If Not Cursore.Campi("Terapia1").IsNull Then result.terapia1 = Cursore.Campi("Terapia1").Valore.ToString()

                ' Terapia
                If Not Cursore.Campi("Terapia2").IsNull Then result.terapia2 = Cursore.Campi("Terapia2").Valore.ToString()

                ' dose
                If Not Cursore.Campi("Dose").IsNull Then result.dose = CType(Cursore.Campi("Dose").Valore, Integer)

                ' durata in anni
                If Not Cursore.Campi("DurataAnni").IsNull Then result.durataAnni = CType(Cursore.Campi("DurataAnni").Valore, Integer)

                ' Commenti
                If Not Cursore.Campi("Commenti").IsNull Then result.commenti = Cursore.Campi("Commenti").Valore.ToString()

                ' attivo
                If Not Cursore.Campi("Attivo").IsNull Then result.attivo = Cursore.Campi("Attivo").Valore.ToString()

                ' data ultima modifica
                If Not Cursore.Campi("LastMod_Data").IsNull Then result.mod_data = CType(Cursore.Campi("LastMod_Data").Valore, Date)

                ' utente ultima modifica
                If Not Cursore.Campi("LastMod_User").IsNull Then result.mod_user = Cursore.Campi("LastMod_User").Valore.ToString()

            End If

            Cursore.Chiudi()

            Table_LavAnamPatRem_Get = result

        Catch ex As Exception

            ' On an exception the error is reported and a freshly reset record is returned in
            ' place of any partly read values.
            ExceptionMessage(ex)
            result.Reset(flagDefault)
            Table_LavAnamPatRem_Get = result

        End Try

    End Function

    ''' <summary>
    ''' Inserts actRecord as a new a_Lav_AnamPatRem row and returns its generated code, or -1 on
    ''' failure. It writes a single row, so the optional local transaction covers just that
    ''' statement.
    ''' </summary>
    Public Function Table_LavAnamPatRem_Insert(ByVal actRecord As Record_Lav_AnamPatRem, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

        Dim Str As String
        Dim esito As Boolean = False

        Try

            ' codice
            actRecord.codice = GetNewCodice("a_Lav_AnamPatRem")
            If actRecord.codice < 0 Then
                Table_LavAnamPatRem_Insert = -1
                Exit Function
            End If

            ' Positional insert that relies on the table's column order. DataComunicazione is
            ' appended last, although the Get reads it between DataDiagnosi and DataInizio;
            ' InAtto, Compatibile and Attivo are always quoted, with no marker check.
            Str = "INSERT INTO a_Lav_AnamPatRem VALUES ("

            ' indice archivio
            Str = Str + _indiceArchivio.ToString + ","
            ' codice
            Str = Str + actRecord.codice.ToString + ","
            ' lavoratore
            Str = Str + actRecord.codLav.ToString + ","

            ' Patologia
            If actRecord.patologia = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.patologia) + "',"
            End If

            ' InAtto
            Str = Str + "'" + TogliApici(actRecord.inAtto) + "',"

            ' compatibile
            Str = Str + "'" + TogliApici(actRecord.compatibile) + "',"

            ' Data Diagnosi
            If actRecord.dataDiagnosi = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.dataDiagnosi.ToString) + ","
            End If

            ' Data Inizio
            If actRecord.dataInizio = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.dataInizio.ToString) + ","
            End If

            ' fine
            If actRecord.dataFine = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.dataFine.ToString) + ","
            End If

            ' età inizio
            If actRecord.etaInizio = -99 Then
                ' -99 is the empty marker for etaInizio, dose and durataAnni and is written as
                ' Null.
                Str = Str + "Null,"
            Else
                Str = Str + actRecord.etaInizio.ToString + ","
            End If

            ' Terapia1
            If actRecord.terapia1 = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.terapia1) + "',"
            End If

            ' Terapia2
            If actRecord.terapia2 = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.terapia2) + "',"
            End If

            ' Dose
            If actRecord.dose = -99 Then
                Str = Str + "Null,"
            Else
                Str = Str + actRecord.dose.ToString + ","
            End If

            ' Durata anni
            If actRecord.durataAnni = -99 Then
                Str = Str + "Null,"
            Else
                Str = Str + actRecord.durataAnni.ToString + ","
            End If

            ' commenti
            If actRecord.commenti = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.commenti) + "',"
            End If

            ' attivo
            Str = Str + "'" + TogliApici(actRecord.attivo) + "',"

            ' data ultima modifica
            If actRecord.mod_data = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.mod_data.ToString) + ","
            End If

            ' utente ultima modifica
            If actRecord.mod_user = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.mod_user) + "',"
            End If

            ' data comunicazione
            If actRecord.dataComunicazione = #1/1/1900# Then
                ' DataComunicazione is the last value, so it closes the VALUES list.
                Str = Str + "Null)"
            Else
                Str = Str + _db.ScriviData(actRecord.dataComunicazione.ToString) + ")"
            End If

            ' esecuzione comando
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                esito = True
            End If

            ' Zero or fewer affected rows counts as failure and, when this call opened the
            ' transaction, ends it with a rollback.
            If _db.EseguiComando(Str) <= 0 Then
                If flagTransazioneLoc And esito Then
                    _db.TransRollBack()
                    esito = False
                End If
                Table_LavAnamPatRem_Insert = -1
                Exit Function
            End If

            ' esito
            If flagTransazioneLoc And esito Then
                ' Commits only a transaction this call opened; clearing esito keeps the Catch from
                ' rolling it back afterwards.
                _db.TransCommit()
                esito = False
            End If
            Table_LavAnamPatRem_Insert = actRecord.codice

        Catch ex As Exception

            ExceptionMessage(ex)
            ' A rollback happens only if the exception came after TransBegin; an earlier one
            ' returns -1 without touching the connection's transaction state.
            If flagTransazioneLoc And esito Then _db.TransRollBack()
            Table_LavAnamPatRem_Insert = -1

        End Try

    End Function

#End Region

#Region "Table a_Lav_DiarioAssist"

    ''' <summary>
    ''' Returns the a_Lav_DiarioAssist entry with the given code in the current archive, keeping
    ''' Reset(flagDefault) values for null columns or when no row matches.
    ''' </summary>
    Public Function Table_LavDiarioAssist_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_DiarioAssist

        Dim result As New Record_Lav_DiarioAssist
        Dim Cursore As DataAccess.cursore
        Dim Str As String

        Try

            ' inizializzazione valori di default del record
            result.Reset(flagDefault)

            Str = "SELECT * FROM a_Lav_DiarioAssist"
            Str = Str & " WHERE Archivio = " + _indiceArchivio.ToString
            Str = Str & " AND Codice = " & codice.ToString

            ' esecuzione query
            Cursore = _db.Query(Str)

            ' Only the first matching row is read; each non-null column overwrites its default.
            If Not Cursore.Eof Then
                ' codice
                If Not Cursore.Campi("Codice").IsNull Then result.codice = CType(Cursore.Campi("Codice").Valore, Integer)

                ' lavoratore
                If Not Cursore.Campi("Lavoratore").IsNull Then result.codLav = CType(Cursore.Campi("Lavoratore").Valore, Integer)

                ' data
                If Not Cursore.Campi("Data").IsNull Then result.data = CType(Cursore.Campi("Data").Valore, Date)

                ' autore
                If Not Cursore.Campi("Autore").IsNull Then result.autore = Cursore.Campi("Autore").Valore.ToString()

                ' testo
                If Not Cursore.Campi("Testo").IsNull Then result.testo = Cursore.Campi("Testo").Valore.ToString()

                ' attivo
                If Not Cursore.Campi("Attivo").IsNull Then result.attivo = Cursore.Campi("Attivo").Valore.ToString()

                ' data ultima modifica
                If Not Cursore.Campi("LastMod_Data").IsNull Then result.mod_data = CType(Cursore.Campi("LastMod_Data").Valore, Date)

                ' utente ultima modifica
                If Not Cursore.Campi("LastMod_User").IsNull Then result.mod_user = Cursore.Campi("LastMod_User").Valore.ToString()

            End If

            Cursore.Chiudi()

            Table_LavDiarioAssist_Get = result

        Catch ex As Exception

            ' An exception is reported and a freshly reset record is returned, so the result looks
            ' the same as for a missing row.
            ExceptionMessage(ex)
            result.Reset(flagDefault)
            Table_LavDiarioAssist_Get = result

        End Try

    End Function

    ''' <summary>
    ''' Inserts actRecord as a new a_Lav_DiarioAssist row with a generated code and returns that
    ''' code, or -1 if code generation, the insert or an exception fails.
    ''' </summary>
    Public Function Table_LavDiarioAssist_Insert(ByVal actRecord As Record_Lav_DiarioAssist, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer

        Dim Str As String
        Dim esito As Boolean = False

        Try

            ' codice
            actRecord.codice = GetNewCodice("a_Lav_DiarioAssist")
            If actRecord.codice < 0 Then
                Table_LavDiarioAssist_Insert = -1
                Exit Function
            End If

            ' Values go in this order: archive index, code, worker, date, author, text, active
            ' flag, then last-modification date and user. The statement relies on the table's
            ' columns having this order.
            Str = "INSERT INTO a_Lav_DiarioAssist VALUES ("

            ' indice archivio
            Str = Str + _indiceArchivio.ToString + ","
            ' codice
            Str = Str + actRecord.codice.ToString + ","
            ' lavoratore
            Str = Str + actRecord.codLav.ToString + ","

            ' data
            If actRecord.data = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.data.ToString) + ","
            End If

            ' autore
            If actRecord.autore = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.autore) + "',"
            End If

            ' testo
            If actRecord.testo = "@@@@@" Then
                Str = Str + "Null,"
            Else
                Str = Str + "'" + TogliApici(actRecord.testo) + "',"
            End If

            ' attivo
            Str = Str + "'" + TogliApici(actRecord.attivo) + "',"

            ' data ultima modifica
            If actRecord.mod_data = #1/1/1900# Then
                Str = Str + "Null,"
            Else
                Str = Str + _db.ScriviData(actRecord.mod_data.ToString) + ","
            End If

            ' utente ultima modifica
            If actRecord.mod_user = "@@@@@" Then
                ' The last-modification user is the final value and closes the VALUES list.
                Str = Str + "Null)"
            Else
                Str = Str + "'" + TogliApici(actRecord.mod_user) + "')"
            End If

            ' esecuzione comando
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                esito = True
            End If

            ' Zero or fewer affected rows means failure; the local transaction, if this call
            ' opened one, is rolled back before returning -1.
            If _db.EseguiComando(Str) <= 0 Then
                If flagTransazioneLoc And esito Then
                    _db.TransRollBack()
                    esito = False
                End If
                Table_LavDiarioAssist_Insert = -1
                Exit Function
            End If

            ' esito
            If flagTransazioneLoc And esito Then
                ' Commit happens only for a transaction opened here, and esito is cleared so the
                ' Catch cannot roll it back.
                _db.TransCommit()
                esito = False
            End If
            Table_LavDiarioAssist_Insert = actRecord.codice

        Catch ex As Exception

            ExceptionMessage(ex)
            ' A rollback is issued only when the exception came after this call's TransBegin.
            If flagTransazioneLoc And esito Then _db.TransRollBack()
            Table_LavDiarioAssist_Insert = -1

        End Try

    End Function

#End Region

End Class
