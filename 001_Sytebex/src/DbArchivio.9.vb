' Builds lists of integer record keys from the archive's tables and returns the Codice (or ID)
' values in the order each SQL statement sorts them. The text key `tipo` chooses the query. Every
' query is limited to the current archive through `_indiceArchivio`, and most keep only rows whose
' Attivo is 'S'. The company-level keys put their single code into a one-item list and pass it to
' the `GetElencoCodici` overload that takes a list. The worker-level and `ElencoRec_` keys build
' and run their own SQL. Date bounds use 1 January 1900 to mean "not set", and any exception is
' reported through `ExceptionMessage` and turned into an empty list.
Partial Public Class DbArchivio

    ''' <summary>
    ''' `codice` is the parent key: a company, worker or group, and for
    ''' `ElencoAnamLav_dittaMansione` a company job record. `dataMax` and `dataMin` are inclusive
    ''' limits that are skipped while they equal #1/1/1900#, so that exact date can never act as a
    ''' real bound. `param1` carries a per-case option such as "att", "Crescente", "InAtto" or a job
    ''' description. `flagOrderByName` is only forwarded by the three worker wrappers.
    ''' </summary>
    Public Function GetElencoCodici(ByVal tipo As String, ByVal codice As Integer, Optional ByVal dataMax As Date = #1/1/1900#, Optional ByVal dataMin As Date = #1/1/1900#, Optional ByVal param1 As String = "", Optional ByVal flagOrderByName As Boolean = False) As List(Of Integer)
        Dim sql As String
        Dim lista As New List(Of Integer)
        Try
            lista.Clear()
            ' A `tipo` that matches no Case leaves `lista` empty, so a misspelled key returns no
            ' codes instead of raising an error.
            Select Case tipo
                Case "ElencoDiscendentiDitta"
                    ' Restituisce l'elenco delle ditte collegate ad una certa ditta
                    sql = "SELECT Codice FROM a_Ditte"
                    ' Only companies whose CodPadre equals `codice` are listed, one level down; to
                    ' reach further levels, call again with each returned code.
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND CodPadre = " & codice.ToString
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        ' In every case a value that CInt cannot convert throws, and the Catch
                        ' then discards all codes collected so far and returns an empty list.
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoLavoratoriDitta"
                    Dim elencoDitte As New List(Of Integer)
                    elencoDitte.Clear()
                    ' The single company code goes into a one-element list so the list-taking
                    ' overload does the work. Both dates and `flagOrderByName` pass through, while
                    ' `param1` is replaced by an empty string.
                    elencoDitte.Add(codice)
                    lista = Me.GetElencoCodici("ElencoLavoratoriDitta", elencoDitte, dataMax, dataMin, "", flagOrderByName)

                Case "ElencoLavoratoriDittaConRischio"
                    Dim elencoDitte As New List(Of Integer)
                    elencoDitte.Clear()
                    elencoDitte.Add(codice)
                    ' This is the only company wrapper that forwards the caller's `param1` to the
                    ' list overload.
                    lista = Me.GetElencoCodici("ElencoLavoratoriDittaConRischio", elencoDitte, dataMax, dataMin, param1, flagOrderByName)

                Case "ElencoLavoratoriDittaConVisite"
                    Dim elencoDitte As New List(Of Integer)
                    elencoDitte.Clear()
                    elencoDitte.Add(codice)
                    ' Same wrapping as `ElencoLavoratoriDitta`: `param1` is dropped and
                    ' `flagOrderByName` is forwarded.
                    lista = Me.GetElencoCodici("ElencoLavoratoriDittaConVisite", elencoDitte, dataMax, dataMin, "", flagOrderByName)

                Case "ElencoMansioniDitta"
                    Dim elencoDitte As New List(Of Integer)
                    elencoDitte.Clear()
                    elencoDitte.Add(codice)
                    ' The `ElencoMansioniDitta`, `ElencoMansioniDittaConRischioCanc` and
                    ' `ElencoSopralluoghiDitta` wrappers always send False and an empty `param1`,
                    ' so the caller's `flagOrderByName` and `param1` have no effect for these
                    ' keys.
                    lista = Me.GetElencoCodici("ElencoMansioniDitta", elencoDitte, dataMax, dataMin, "", False)

                Case "ElencoMansioniDittaConRischioCanc"
                    Dim elencoDitte As New List(Of Integer)
                    elencoDitte.Clear()
                    elencoDitte.Add(codice)
                    lista = Me.GetElencoCodici("ElencoMansioniDittaConRischioCanc", elencoDitte, dataMax, dataMin, "", False)

                Case "ElencoSopralluoghiDitta"
                    Dim elencoDitte As New List(Of Integer)
                    elencoDitte.Clear()
                    elencoDitte.Add(codice)
                    lista = Me.GetElencoCodici("ElencoSopralluoghiDitta", elencoDitte, dataMax, dataMin, "", False)

                Case "ElencoLavoratoriGruppo"
                    ' Restituisce l'elenco dei lavoratori collegati a un certo gruppo
                    sql = "SELECT DISTINCT Codice, Nome FROM a_Lav"
                    ' Nome is selected together with Codice and the rows are sorted by Nome, so
                    ' codes come back in name order whatever `flagOrderByName` says; `dataMax` and
                    ' `dataMin` are ignored here.
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Gruppo = " & codice.ToString
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Nome"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoEsamiLavoratorePerTipo"
                    ' `lastEsame` collects each Tipo already seen. Because rows arrive newest
                    ' first, only the first (most recent) exam of each Tipo is added to the
                    ' result.
                    Dim lastEsame As New List(Of String)
                    sql = "SELECT Codice, Tipo FROM a_Lav_Esami"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    ' The two date filters are independent: each is added only when its value
                    ' differs from #1/1/1900#, so passing only `dataMax` returns every exam up to
                    ' and including that date.
                    If dataMax <> #1/1/1900# Then
                        ' The date is turned into text with ToString, which follows the current
                        ' culture, before `_db.ScriviData` formats it for the query. The same
                        ' conversion is used by every dated case below.
                        sql &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
                    End If
                    sql &= " AND Attivo = 'S'"
                    ' This order decides which row wins for each Tipo. For rows (2021-03-01, A,
                    ' 7), (2021-03-01, A, 5), (2020-06-10, B, 3) and (2019-01-01, A, 2), the loop
                    ' returns 7 and then 3.
                    sql &= " ORDER BY Data DESC, Tipo, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim tipoEsCorrente As String = rec.Campi("Tipo").Valore.ToString
                        ' The check compares the Tipo text exactly as returned, using the default
                        ' String equality of List.Contains, so values that differ only in case
                        ' count as different types.
                        If lastEsame.Contains(tipoEsCorrente) = False Then
                            lastEsame.Add(tipoEsCorrente)
                            Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                            lista.Add(chiaveCorrente)
                        End If
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoEsamiLavoratore"
                    sql = "SELECT Codice FROM a_Lav_Esami"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    If dataMax <> #1/1/1900# Then
                        sql &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
                    End If
                    sql &= " AND Attivo = 'S'"
                    ' Unlike the per-type case, every active exam in the window is returned,
                    ' newest first, with repeated types kept.
                    sql &= " ORDER BY Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoGiudiziLavoratore"
                    sql = "SELECT Codice FROM a_Lav_Giudizi"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    If dataMax <> #1/1/1900# Then
                        sql &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
                    End If
                    sql &= " AND Attivo = 'S'"
                    ' Only the exact text "Crescente" gives oldest-first order; any other `param1`
                    ' value gives newest-first.
                    If param1 = "Crescente" Then
                        sql &= " ORDER BY Data, Codice"
                    Else
                        sql &= " ORDER BY Data DESC, Codice DESC"
                    End If
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoMansioniLavoratore"
                    sql = "SELECT Codice FROM a_Lav_AnamLav"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    ' This is an overlap test, not a containment test: a job counts when its
                    ' Inizio is on or before `dataMax`.
                    If dataMax <> #1/1/1900# Then
                        sql &= " AND Inizio <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        ' A job with no Fine always passes this bound. With `dataMin` 2020-01-01
                        ' and `dataMax` 2020-12-31, a job from 2018-05-01 to 2020-02-15 is kept,
                        ' while one that ended on 2019-12-31 is not.
                        sql &= " AND ((Fine Is Null) Or (Fine >=" & _db.ScriviData(dataMin.ToString) & "))"
                    End If
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Inizio DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoMansPrecEspCancLavoratore"
                    sql = "SELECT Codice FROM a_Lav_AnamLav"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    If dataMax <> #1/1/1900# Then
                        sql &= " AND Inizio <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        ' Here `dataMin` bounds Inizio rather than Fine, so only jobs that started
                        ' inside the window are kept. `ElencoMansioniLavoratore` instead keeps any
                        ' job that overlaps it.
                        sql &= " AND Inizio >= " & _db.ScriviData(dataMin.ToString)
                    End If
                    sql &= " AND Attivo = 'S'"
                    ' This excludes the job record whose code is held in the worker's MaxLav field
                    ' in a_Lav. A NULL MaxLav is left out of the subquery, so no past role is
                    ' excluded in that case.
                    sql &= " AND Codice NOT IN (SELECT MaxLav FROM a_Lav WHERE Archivio = " & _indiceArchivio.ToString
                    ' The subquery selects the a_Lav row by its own Codice, which is compared with
                    ' the worker code passed in `codice`.
                    sql &= " AND Codice = " & codice.ToString & " AND MaxLav Is Not Null)"
                    ' A job record is kept only when its Codice also appears as the Codice of an
                    ' a_Rischi row with Tipo 'L' and Cancerogeno 'S'; if no such a_Rischi rows
                    ' exist, the list is empty.
                    sql &= " AND Codice IN (SELECT Codice FROM a_Rischi"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Tipo = 'L'"
                    sql &= " AND Cancerogeno = 'S')"
                    sql &= " ORDER BY Inizio DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoAnamPatRemLavoratore"
                    sql = "SELECT Codice FROM a_Lav_AnamPatRem"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    If dataMax <> #1/1/1900# Then
                        ' A NULL DataInizio or DataFine counts as open-ended, so a record with
                        ' neither date passes both bounds. With `dataMax` 2020-12-31, a row
                        ' starting 2021-02-01 is dropped, but a row with no start is kept.
                        sql &= " AND ((DataInizio Is Null) Or (DataInizio <=" & _db.ScriviData(dataMax.ToString) & "))"
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND ((DataFine Is Null) Or (DataFine >=" & _db.ScriviData(dataMin.ToString) & "))"
                    End If
                    ' Only the exact value "InAtto" adds the InAtto = 'S' condition; any other
                    ' `param1` returns records whatever that column holds.
                    If param1 = "InAtto" Then sql &= " AND InAtto = 'S'"
                    sql &= " AND Attivo = 'S'"
                    ' Sorting is by Codice alone, so the dates do not affect the order of this
                    ' list.
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoAnamFamLavoratore"
                    ' No date or option filter applies: `dataMax`, `dataMin` and `param1` are
                    ' ignored, and all active rows of the worker are returned in Codice order.
                    sql = "SELECT Codice FROM a_Lav_AnamFam"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoInfortuniLavoratore"
                    sql = "SELECT Codice FROM a_Lav_Infortuni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    ' Uses the same inclusive Data window and newest-first order as
                    ' `ElencoEsamiLavoratore`.
                    If dataMax <> #1/1/1900# Then
                        sql &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
                    End If
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoAccertamentiRichiestiLavoratore"
                    sql = "SELECT Codice FROM a_Lav_AccertRichiesti"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    ' The window is applied to the Scadenza column, and results are ordered by
                    ' Scadenza with the latest first.
                    If dataMax <> #1/1/1900# Then
                        sql &= " AND Scadenza <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND Scadenza >= " & _db.ScriviData(dataMin.ToString)
                    End If
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Scadenza DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoVaccinazioniLavoratore"
                    ' Unset bounds are replaced by 1900-01-01 and 2100-12-31 rather than skipped,
                    ' because the same pair is reused in five OR'ed range tests. A date later than
                    ' 2100-12-31 therefore never matches when `dataMax` is unset.
                    Dim dataInz As String
                    If dataMin <> #1/1/1900# Then
                        dataInz = dataMin.ToString
                    Else
                        dataInz = DateSerial(1900, 1, 1).ToString
                    End If
                    Dim dataFin As String
                    If dataMax <> #1/1/1900# Then
                        dataFin = dataMax.ToString
                    Else
                        dataFin = DateSerial(2100, 12, 31).ToString
                    End If
                    sql = "SELECT Codice FROM a_Lav_Vaccinazioni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    ' A record qualifies when any one of Data_1 to Data_5 lies inside the window.
                    ' A NULL slot makes its own comparison not true, so only filled dates can
                    ' match. For example, with a 2020 window, a row with Data_1 2018-04-01 and
                    ' Data_3 2020-06-01 is included.
                    sql &= " AND ((Data_1 <= " & _db.ScriviData(dataFin) & " AND Data_1 >= " & _db.ScriviData(dataInz) & ")"
                    sql &= " OR (Data_2 <= " & _db.ScriviData(dataFin) & " AND Data_2 >= " & _db.ScriviData(dataInz) & ")"
                    sql &= " OR (Data_3 <= " & _db.ScriviData(dataFin) & " AND Data_3 >= " & _db.ScriviData(dataInz) & ")"
                    sql &= " OR (Data_4 <= " & _db.ScriviData(dataFin) & " AND Data_4 >= " & _db.ScriviData(dataInz) & ")"
                    sql &= " OR (Data_5 <= " & _db.ScriviData(dataFin) & " AND Data_5 >= " & _db.ScriviData(dataInz) & "))"
                    sql &= " AND Attivo = 'S'"
                    ' Order is by Codice descending only; none of the five dates plays a part in
                    ' it.
                    sql &= " ORDER BY Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoVisiteLavoratore"
                    sql = "SELECT Codice FROM a_Lav_Visite"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " AND Lavoratore = " & codice.ToString
                    If dataMax <> #1/1/1900# Then
                        ' Uses the same optional inclusive Data bounds as the other worker cases.
                        sql &= " AND Data <= " & _db.ScriviData(dataMax.ToString)
                    End If
                    If dataMin <> #1/1/1900# Then
                        sql &= " AND Data >= " & _db.ScriviData(dataMin.ToString)
                    End If
                    sql &= " AND Attivo = 'S'"
                    ' Visits come back oldest first (Data, then Codice ascending), the reverse of
                    ' most other dated worker lists, so the latest visit is the last element.
                    sql &= " ORDER BY Data, Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoAnamLav_dittaMansione"
                    Dim rMansione As Record_Ditte_Mansioni
                    ' Here `codice` is the key of a company job record, not of a worker.
                    ' `Table_DitteMansioni_Get` loads that record, and its codDitta and mansione
                    ' values drive the search.
                    rMansione = Table_DitteMansioni_Get(codice, True)
                    ' When the loaded record's codice is not positive, no query runs and an empty
                    ' list is returned.
                    If rMansione.codice > 0 Then
                        sql = "SELECT Codice FROM a_Lav_AnamLav"
                        sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                        sql &= " AND Ditta = " & rMansione.codDitta.ToString
                        ' The job text must match exactly. It is passed through TogliApici and
                        ' then wrapped in single quotes before being added to the SQL.
                        sql &= " AND Mansione = '" & TogliApici(rMansione.mansione) & "'"
                        ' 21/11/2011 aggiunta la selezione di anamnesi lavorative, SOLO
                        ' se attive. Questo consente di ricercare i dettagli della mansione se cambiano
                        ' Ho messo solo il campo Fine impostato a nullo, perche', ad esempio, in caso di
                        ' archivio sanitario, si mette la data di idoneita' in uscita.
                        sql &= " AND Fine Is Null"
                        sql &= " AND Attivo = 'S'"
                        sql &= " ORDER BY Codice"
                        Dim rec As DataAccess.cursore = _db.Query(sql)
                        Do Until rec.Eof
                            Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                            lista.Add(chiaveCorrente)
                            rec.MoveNext()
                        Loop
                        rec.Chiudi()
                    End If

                Case "ElencoAnamLavAtt_descMansione"
                    sql = "SELECT Codice FROM a_Lav_AnamLav"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    ' A `codice` of 0 removes the company filter and returns matching open job
                    ' records from every company in the archive. Any other value, including a
                    ' negative one, filters by Ditta.
                    If codice <> 0 Then
                        sql &= " AND Ditta = " & codice.ToString
                    End If
                    ' `param1` holds the job description in this case, compared for exact equality
                    ' after TogliApici.
                    sql &= " AND Mansione = '" & TogliApici(param1) & "'"
                    sql &= " AND Fine Is Null"
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoMansioniDitta_descMansione"
                    ' Follows the same `codice` and `param1` rules as
                    ' `ElencoAnamLavAtt_descMansione`, but reads the company job table and has no
                    ' Fine condition.
                    sql = "SELECT Codice FROM a_Ditte_Mansioni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice <> 0 Then
                        sql &= " AND Ditta = " & codice.ToString
                    End If
                    sql &= " AND Mansione = '" & TogliApici(param1) & "'"
                    sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_ditte"
                    sql = "SELECT Codice FROM a_Ditte"
                    ' For the company and worker master tables, `codice` is ignored and the whole
                    ' archive is listed.
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    ' In every `ElencoRec_` case, `param1` = "att" limits the result to active
                    ' rows. Any other value also returns rows whose Attivo is not 'S'.
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_ditte_allegati"
                    sql = "SELECT Codice FROM a_Ditte_Allegati"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    ' In the child-table cases, a positive `codice` filters by the parent key.
                    ' Zero or a negative value returns rows for every parent in the archive,
                    ' unlike the `descMansione` cases, where only 0 removes the filter.
                    If codice > 0 Then sql &= " AND Ditta = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_ditte_gruppi"
                    sql = "SELECT Codice FROM a_Ditte_Gruppi"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Ditta = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_ditte_mansioni"
                    sql = "SELECT Codice FROM a_Ditte_Mansioni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Ditta = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_ditte_note"
                    sql = "SELECT Codice FROM a_Ditte_Note"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Ditta = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_ditte_sopralluoghi"
                    sql = "SELECT Codice FROM a_Ditte_Sopralluoghi"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Ditta = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav"
                    sql = "SELECT Codice FROM a_Lav"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_accertRichiesti"
                    sql = "SELECT Codice FROM a_Lav_AccertRichiesti"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    ' Sort order differs across the `ElencoRec_lav_` cases: Scadenza DESC then
                    ' Tipo here, Descrizione for a_Lav_Allegati, LastMod_Data DESC for
                    ' a_Lav_Anagrafica, a_Lav_AnamFam, a_Lav_AnamFis and a_Lav_Note.
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Scadenza DESC, Tipo, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_allegati"
                    sql = "SELECT Codice FROM a_Lav_Allegati"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Descrizione, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_anagrafica"
                    sql = "SELECT Codice FROM a_Lav_Anagrafica"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY LastMod_Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_anamFam"
                    sql = "SELECT Codice FROM a_Lav_AnamFam"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY LastMod_Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_anamFis"
                    sql = "SELECT Codice FROM a_Lav_AnamFis"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY LastMod_Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_anamLav"
                    sql = "SELECT Codice FROM a_Lav_AnamLav"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    ' Rows are ordered by Inizio, latest first, matching
                    ' `ElencoMansioniLavoratore` but with no date window.
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Inizio DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_anamPatRem"
                    sql = "SELECT Codice FROM a_Lav_AnamPatRem"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    ' Rows are sorted by the Patologia text first, so they group by that column
                    ' rather than by any date.
                    sql &= " ORDER BY Patologia, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_diarioAssist"
                    sql = "SELECT Codice FROM a_Lav_DiarioAssist"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_diarioAssist_cronologico"
                    sql = "SELECT Codice FROM a_Lav_DiarioAssist"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    ' Same query as `ElencoRec_lav_diarioAssist`, but ascending by Data and
                    ' Codice, giving the oldest entry first.
                    sql &= " ORDER BY Data, Codice"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_esami"
                    sql = "SELECT Codice FROM a_Lav_Esami"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Data DESC, Tipo, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_giudizi"
                    sql = "SELECT Codice FROM a_Lav_Giudizi"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    ' Newest first by Data, with no option for ascending order, unlike
                    ' `ElencoGiudiziLavoratore`.
                    sql &= " ORDER BY Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_infortuni"
                    sql = "SELECT Codice FROM a_Lav_Infortuni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Data DESC, Tipo, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_note"
                    sql = "SELECT Codice FROM a_Lav_Note"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY LastMod_Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_vaccinazioni"
                    sql = "SELECT Codice FROM a_Lav_Vaccinazioni"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    ' Only Data_1 takes part in the ordering; Data_2 to Data_5 do not change a
                    ' row's position.
                    sql &= " ORDER BY Data_1 DESC, Tipo, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_lav_visite"
                    sql = "SELECT Codice FROM a_Lav_Visite"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    If codice > 0 Then sql &= " AND Lavoratore = " & codice.ToString
                    If param1 = "att" Then sql &= " AND Attivo = 'S'"
                    sql &= " ORDER BY Data DESC, Codice DESC"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("Codice").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ElencoRec_stampe"
                    ' This table is keyed by ID rather than Codice, both in the select list and in
                    ' the field read from the cursor. `codice` and `param1` are ignored, so
                    ' inactive rows are not filtered out.
                    sql = "SELECT ID FROM a_StampaTes"
                    sql &= " WHERE Archivio = " & _indiceArchivio.ToString
                    sql &= " ORDER BY ID"
                    Dim rec As DataAccess.cursore = _db.Query(sql)
                    Do Until rec.Eof
                        Dim chiaveCorrente As Integer = CInt(rec.Campi("ID").Valore)
                        lista.Add(chiaveCorrente)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

            End Select
            ' Reached after every case, including an unmatched `tipo`, and returns whatever the
            ' chosen case collected.
            Return lista

        Catch ex As Exception
            ' segnala errore
            ExceptionMessage(ex)
            ' After `ExceptionMessage` reports the error, the partial list is cleared, so the
            ' caller gets an empty list that looks the same as a query with no matches.
            lista.Clear()
            Return lista

        End Try
    End Function

End Class
