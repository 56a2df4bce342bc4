' Reads and inserts worker exam records, their single zoom detail row, and worker judgement
' records, always scoped to the current archive index. Each Get builds a SELECT filtered by
' Archivio and code, resets a record to defaults, then copies only non-null columns from the first
' row onto it. Each Insert builds a positional INSERT VALUES string in which sentinel values
' become Null (or 0), then runs it, optionally inside a transaction it opens and closes itself.
' The exam insert writes the master row first and then each zoom row, keyed by the new exam code.
' Failures are reported through FunzioniGen.ExceptionMessage and signalled to the caller by -1 or
' by a reset record.
Option Strict Off
Option Explicit On

Imports LR

Partial Public Class DbArchivio

#Region " TABELLA Lav_Esami "


    ''' <summary>
    ''' Returns the exam with the given code in this archive, or a record left in its
    ''' Reset(flagDefault) state when no row matches. Columns that are Null in the database keep
    ''' their reset values instead of being overwritten. Only the first row of the cursor is read.
    ''' </summary>
    Public Function Table_LavEsami_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_Esami
        Dim actCursor As DataAccess.cursore
        Dim actRecord As New Record_Lav_Esami

        Try

            actRecord.Reset(flagDefault)

            Dim sqlQry As String = "SELECT * FROM " & "a_Lav_Esami"
            ' The archive filter keeps codes from different archives apart, so the same code can
            ' exist once per archive.
            sqlQry = sqlQry & " WHERE Archivio = " & Me._indiceArchivio.ToString
            sqlQry = sqlQry & " AND Codice = " & codice.ToString
            actCursor = _db.Query(sqlQry)

            If actCursor.Eof = False Then
                If Not actCursor.Campi("Codice").IsNull Then actRecord.codice = CType(actCursor.Campi("Codice").Valore, Integer)
                If Not actCursor.Campi("Lavoratore").IsNull Then actRecord.codLav = CType(actCursor.Campi("Lavoratore").Valore, Integer)
                If Not actCursor.Campi("Data").IsNull Then actRecord.data = CType(actCursor.Campi("Data").Valore, Date)
                If Not actCursor.Campi("Tipo").IsNull Then actRecord.tipo = actCursor.Campi("Tipo").Valore.ToString
                If Not actCursor.Campi("NumAllegato").IsNull Then actRecord.numAllegato = actCursor.Campi("NumAllegato").Valore.ToString
                If Not actCursor.Campi("PrestExt").IsNull Then actRecord.prestExt = actCursor.Campi("PrestExt").Valore.ToString

                'DATI RISULTATO
                For contaVar As Integer = 1 To 5
                    ' Columns Risultato1..Risultato5 map to array slots 0..4. For example,
                    ' Risultato3 goes into risultato(2).
                    If Not actCursor.Campi("Risultato" & contaVar.ToString).IsNull Then actRecord.risultato(contaVar - 1) = actCursor.Campi("Risultato" & contaVar.ToString).Valore.ToString
                Next contaVar


                If Not actCursor.Campi("UM").IsNull Then actRecord.um = actCursor.Campi("UM").Valore.ToString
                If Not actCursor.Campi("Compatibile").IsNull Then actRecord.compatibile = actCursor.Campi("Compatibile").Valore.ToString
                If Not actCursor.Campi("NellaNorma").IsNull Then actRecord.nellaNorma = actCursor.Campi("NellaNorma").Valore.ToString

                'DATI CONCLUSIONI
                For contaVar As Integer = 1 To 3
                    ' Columns Conclusioni1..Conclusioni3 map to conclusioni(0..2), using the same
                    ' one-based to zero-based shift.
                    If Not actCursor.Campi("Conclusioni" & contaVar.ToString).IsNull Then actRecord.conclusioni(contaVar - 1) = actCursor.Campi("Conclusioni" & contaVar.ToString).Valore.ToString
                Next contaVar

                If Not actCursor.Campi("Commenti").IsNull Then actRecord.commenti = actCursor.Campi("Commenti").Valore.ToString
                If Not actCursor.Campi("Attivo").IsNull Then actRecord.attivo = actCursor.Campi("Attivo").Valore.ToString
                If Not actCursor.Campi("LastMod_Data").IsNull Then actRecord.mod_data = CType(actCursor.Campi("LastMod_Data").Valore, Date)
                If Not actCursor.Campi("LastMod_User").IsNull Then actRecord.mod_user = actCursor.Campi("LastMod_User").Valore.ToString

                ' The zoom detail is fetched only when the exam row exists, and it is keyed by the
                ' exam code passed in.
                Dim actZoom As Record_Lav_Esami_Zoom = Table_ZoomEsami_Get(codice, flagDefault)
                ' The zoom is attached only when its codEsame is nonzero. This keeps an empty zoom
                ' result out of elencoZoom.
                If actZoom.codEsame <> 0 Then
                    actRecord.elencoZoom.Add(actZoom)
                End If

            End If

            actCursor.Chiudi()

            Return actRecord

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' On an exception, the caller gets a freshly reset record, the same shape as a
            ' not-found result.
            actRecord.Reset(flagDefault)
            Return actRecord
        End Try

    End Function

    ''' <summary>
    ''' Inserts an exam and its zoom rows under a newly generated code, and returns that code or -1.
    ''' With flagTransazioneLoc True, the method owns a transaction covering the master row and all
    ''' zoom rows. With False, any transaction is the caller's responsibility.
    ''' </summary>
    Public Function Table_LavEsami_Insert(ByVal actRecord As Record_Lav_Esami, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim sqlQry As String
        Dim ritorno As Integer
        Dim flagTransInCorso As Boolean = False

        Try
            'NUOVO CODICE
            actRecord.codice = Me.GetNewCodice("a_Lav_Esami")

            ' A negative code from GetNewCodice aborts the insert before any SQL runs or any
            ' transaction starts.
            If actRecord.codice < 0 Then Return -1

            'SCRITTURA RECORD MASTER
            sqlQry = "INSERT INTO " & "a_Lav_Esami" & " VALUES ("
            ' The VALUES list has no column names, so its order must match the table's column
            ' order exactly: Archivio, Codice, Lavoratore, Data, Tipo, NumAllegato, PrestExt,
            ' Risultato1-5, UM, Compatibile, NellaNorma, Conclusioni1-3, Commenti, Attivo,
            ' LastMod_Data, LastMod_User.
            sqlQry = sqlQry & _indiceArchivio.ToString & ","
            sqlQry = sqlQry & actRecord.codice.ToString & ","
            sqlQry = sqlQry & actRecord.codLav.ToString & ","
            ' A date equal to 1 January 1900 is treated as "no date" and stored as Null.
            If actRecord.data = #1/1/1900# Then
                sqlQry = sqlQry & "Null,"
            Else
                ' ScriviData receives the date's culture-formatted string, not a Date value.
                sqlQry = sqlQry & Me._db.ScriviData(actRecord.data.ToString) & ","
            End If
            ' "@@@@@" is the text sentinel for Null. Any other text has its quotes handled by
            ' TogliApici and is then wrapped in single quotes.
            If actRecord.tipo = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.tipo) & "',"
            End If
            If actRecord.numAllegato = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.numAllegato) & "',"
            End If
            ' PrestExt is always written as quoted text with no sentinel check, so it is never
            ' stored as Null. The same applies to Compatibile, NellaNorma and Attivo.
            sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.prestExt) & "',"
            For contaVar As Integer = 0 To 4
                ' -99.99 is the numeric sentinel for a missing result and becomes Null. Any other
                ' value is formatted through ScriviDecimale.
                If actRecord.risultato(contaVar) = -99.99 Then
                    sqlQry = sqlQry & "Null,"
                Else
                    sqlQry = sqlQry & Me._db.ScriviDecimale(actRecord.risultato(contaVar).ToString) & ","
                End If
            Next contaVar
            If actRecord.um = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.um) & "',"
            End If
            sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.compatibile) & "',"
            sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.nellaNorma) & "',"
            For contaVar As Integer = 0 To 2
                If actRecord.conclusioni(contaVar) = "@@@@@" Then
                    sqlQry = sqlQry & "Null,"
                Else
                    sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.conclusioni(contaVar)) & "',"
                End If
            Next contaVar

            If actRecord.commenti = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If
            sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.attivo) & "',"
            If actRecord.mod_data = #1/1/1900# Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & Me._db.ScriviData(actRecord.mod_data.ToString) & ","
            End If
            If actRecord.mod_user = "@@@@@" Then
                ' The last value closes the VALUES parenthesis instead of adding a trailing comma.
                sqlQry = sqlQry & "Null)"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.mod_user) & "')"
            End If

            ' The transaction starts only after the statement text is complete, so failures while
            ' building the string need no rollback.
            If flagTransazioneLoc Then
                Me._db.TransBegin(False)
                flagTransInCorso = True
            End If

            ritorno = Me._db.EseguiComando(sqlQry)

            ' A result of zero or less counts as failure. The local transaction, if any, is rolled
            ' back before returning -1.
            If ritorno <= 0 Then
                If flagTransazioneLoc And flagTransInCorso Then
                    Me._db.TransRollBack()
                    flagTransInCorso = False
                End If
                Return -1
            End If

            ' Each zoom gets the new exam code as its key before insertion. False is passed so the
            ' zoom insert joins the transaction already open here instead of starting its own.
            For Each Currentzoom As Record_Lav_Esami_Zoom In actRecord.elencoZoom
                Currentzoom.codEsame = actRecord.codice
                ritorno = Me.Table_ZoomEsami_Insert(Currentzoom, False)
                ' One failed zoom aborts the whole insert. With a local transaction, the rollback
                ' also removes the master row. Without one, rows already written stay unless the
                ' caller rolls back.
                If ritorno <= 0 Then
                    If flagTransazioneLoc And flagTransInCorso Then
                        Me._db.TransRollBack()
                        flagTransInCorso = False
                    End If
                    Return -1
                End If
            Next


            ' The commit happens only after the master row and every zoom row have succeeded.
            If flagTransazioneLoc And flagTransInCorso Then
                Me._db.TransCommit()
                flagTransInCorso = False
            End If

            Return actRecord.codice

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTransInCorso Then
                ' Any exception after TransBegin rolls back the local transaction, so no partial
                ' exam is committed.
                Me._db.TransRollBack()
            End If
            Return -1
        End Try
    End Function


#End Region

#Region " TABELLA Lav_Esami_Zoom "


    ''' <summary>
    ''' Reads the zoom row whose Esame matches the given exam code, in this archive. It returns a
    ''' reset record when no row exists or an error occurs.
    ''' </summary>
    Private Function Table_ZoomEsami_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_Esami_Zoom
        Dim actCursor As DataAccess.cursore
        Dim actRecord As New Record_Lav_Esami_Zoom

        Try

            actRecord.Reset(flagDefault)

            Dim sqlQry As String = "SELECT * FROM " & "a_Lav_Esami_Zoom"
            sqlQry = sqlQry & " WHERE Archivio = " & Me._indiceArchivio.ToString
            sqlQry = sqlQry & " AND Esame = " & codice.ToString
            actCursor = _db.Query(sqlQry)

            If actCursor.Eof = False Then
                If Not actCursor.Campi("Esame").IsNull Then actRecord.codEsame = CType(actCursor.Campi("Esame").Valore, Integer)
                If Not actCursor.Campi("TipoZoom").IsNull Then actRecord.tipoZoom = CType(actCursor.Campi("TipoZoom").Valore, Short)
                ' Columns D_1..D_100 fill campo(0..99). For example, D_1 goes into campo(0).
                For contaVar As Integer = 1 To 100
                    If Not actCursor.Campi("D_" & contaVar.ToString).IsNull Then actRecord.campo(contaVar - 1) = actCursor.Campi("D_" & contaVar.ToString).Valore.ToString
                Next contaVar
                If Not actCursor.Campi("Commenti").IsNull Then actRecord.commenti = actCursor.Campi("Commenti").Valore.ToString
            End If

            actCursor.Chiudi()

            Return actRecord

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            actRecord.Reset(flagDefault)
            Return actRecord
        End Try

    End Function

    ''' <summary>
    ''' Inserts one zoom row and returns 1 on success or -1 on failure. No new code is generated,
    ''' because the row is keyed by the codEsame the caller has already set.
    ''' </summary>
    Private Function Table_ZoomEsami_Insert(ByVal actRecord As Record_Lav_Esami_Zoom, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim sqlQry As String
        Dim ritorno As Integer
        Dim flagTransInCorso As Boolean = False

        Try
            sqlQry = "INSERT INTO " & "a_Lav_Esami_Zoom" & " VALUES ("
            sqlQry = sqlQry & _indiceArchivio.ToString & ","
            sqlQry = sqlQry & actRecord.codEsame.ToString & ","
            ' tipoZoom is written as-is, with no sentinel-to-Null mapping.
            sqlQry = sqlQry & actRecord.tipoZoom.ToString & ","
            ' The values follow the order Archivio, Esame, TipoZoom, D_1..D_100, Commenti, which
            ' is the table's column order. campo entries equal to "@@@@@" become Null.
            For contaVar As Integer = 0 To 99
                If actRecord.campo(contaVar) = "@@@@@" Then
                    sqlQry = sqlQry & "Null,"
                Else
                    sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.campo(contaVar)) & "',"
                End If
            Next contaVar
            If actRecord.commenti = "@@@@@" Then
                sqlQry = sqlQry & "Null)"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "')"
            End If

            If flagTransazioneLoc Then
                Me._db.TransBegin(False)
                flagTransInCorso = True
            End If

            ritorno = Me._db.EseguiComando(sqlQry)

            If ritorno <= 0 Then
                If flagTransazioneLoc And flagTransInCorso Then
                    Me._db.TransRollBack()
                    flagTransInCorso = False
                End If
                Return -1
            End If

            ' This commit runs only when the method was asked to manage its own transaction. When
            ' called from Table_LavEsami_Insert, it is skipped.
            If flagTransazioneLoc And flagTransInCorso Then
                Me._db.TransCommit()
                flagTransInCorso = False
            End If

            Return 1

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTransInCorso Then
                Me._db.TransRollBack()
            End If
            Return -1
        End Try
    End Function

#End Region

#Region " TABELLA Lav_Giudizi "


    ''' <summary>
    ''' Returns the judgement with the given code in this archive, or a record in its
    ''' Reset(flagDefault) state when no row matches. Besides copying columns, it unpacks two
    ''' 100-character category strings into per-slot arrays.
    ''' </summary>
    Public Function Table_LavGiudizi_Get(ByVal codice As Integer, ByVal flagDefault As Boolean) As Record_Lav_Giudizi
        Dim actCursor As DataAccess.cursore
        Dim actRecord As New Record_Lav_Giudizi
        Dim sqlQry As String
        Dim lunghCamp As String
        ' Fallback category string of 100 "N" characters, used when a stored category string is
        ' missing or malformed.
        Dim actCampo As String = New String(CChar("N"), 100)
        Dim conta, contaVar As Integer

        Try

            actRecord.Reset(flagDefault)

            sqlQry = "SELECT * FROM " & "a_Lav_Giudizi"
            sqlQry = sqlQry & " WHERE Archivio = " & Me._indiceArchivio.ToString
            sqlQry = sqlQry & " AND Codice = " & codice.ToString
            actCursor = _db.Query(sqlQry)

            If actCursor.Eof = False Then
                If Not actCursor.Campi("Codice").IsNull Then actRecord.codice = CType(actCursor.Campi("Codice").Valore, Integer)
                If Not actCursor.Campi("Lavoratore").IsNull Then actRecord.codLav = CType(actCursor.Campi("Lavoratore").Valore, Integer)
                If Not actCursor.Campi("Data").IsNull Then actRecord.data = CType(actCursor.Campi("Data").Valore, Date)
                If Not actCursor.Campi("TipoRischio").IsNull Then actRecord.tipoRischio = CType(actCursor.Campi("TipoRischio").Valore, Short)
                For contaVar = 1 To 5
                    If Not actCursor.Campi("AltriRischi_" & contaVar.ToString).IsNull Then actRecord.altriRischi(contaVar - 1) = actCursor.Campi("AltriRischi_" & contaVar.ToString).Valore.ToString
                Next contaVar
                If Not actCursor.Campi("Mans_Giudizio").IsNull Then actRecord.mansGiudizio = actCursor.Campi("Mans_Giudizio").Valore.ToString
                If Not actCursor.Campi("Mans_Limitazioni").IsNull Then actRecord.mansLimitazioni = actCursor.Campi("Mans_Limitazioni").Valore.ToString
                If Not actCursor.Campi("Mans_Prescrizioni").IsNull Then actRecord.mansPrescrizioni = actCursor.Campi("Mans_Prescrizioni").Valore.ToString
                If Not actCursor.Campi("Mans_TipoGiudizio").IsNull Then actRecord.mansTipoGiudizio = CType(actCursor.Campi("Mans_TipoGiudizio").Valore, Short)
                ' A category string is accepted only if it is exactly 100 characters long. A Null
                ' value, or a string of any other length, is replaced by the all-"N" fallback. For
                ' example, a stored string of 99 characters yields 100 "N" slots.
                If Not actCursor.Campi("Mans_Limitazioni_Cat").IsNull Then
                    lunghCamp = actCursor.Campi("Mans_Limitazioni_Cat").Valore.ToString
                    If lunghCamp.Length <> 100 Then lunghCamp = actCampo
                Else
                    lunghCamp = actCampo
                End If
                For conta = 0 To 99
                    ' Each character becomes one array element. Slot 0 is the first character and
                    ' slot 99 is the last.
                    actRecord.mansLimitazioniCategorie(conta) = lunghCamp.Substring(conta, 1)
                Next conta
                If Not actCursor.Campi("Mans_Prescrizioni_Cat").IsNull Then
                    lunghCamp = actCursor.Campi("Mans_Prescrizioni_Cat").Valore.ToString
                    If lunghCamp.Length <> 100 Then lunghCamp = actCampo
                Else
                    lunghCamp = actCampo
                End If
                For conta = 0 To 99
                    actRecord.mansPrescrizioniCategorie(conta) = lunghCamp.Substring(conta, 1)
                Next conta
                If Not actCursor.Campi("RI_Giudizio").IsNull Then actRecord.riGiudizio = actCursor.Campi("RI_Giudizio").Valore.ToString
                ' The RI_Limitazioni column fills the riCondizioni field.
                If Not actCursor.Campi("RI_Limitazioni").IsNull Then actRecord.riCondizioni = actCursor.Campi("RI_Limitazioni").Valore.ToString
                If Not actCursor.Campi("RI_Prescrizioni").IsNull Then actRecord.riPrescrizioni = actCursor.Campi("RI_Prescrizioni").Valore.ToString
                If Not actCursor.Campi("RI_TipoGiudizio").IsNull Then actRecord.riTipoGiudizio = CType(actCursor.Campi("RI_TipoGiudizio").Valore, Short)
                If Not actCursor.Campi("Commenti").IsNull Then actRecord.commenti = actCursor.Campi("Commenti").Valore.ToString
                If Not actCursor.Campi("Attivo").IsNull Then actRecord.attivo = actCursor.Campi("Attivo").Valore.ToString
                If Not actCursor.Campi("LastMod_Data").IsNull Then actRecord.mod_data = CType(actCursor.Campi("LastMod_Data").Valore, Date)
                If Not actCursor.Campi("LastMod_User").IsNull Then actRecord.mod_user = actCursor.Campi("LastMod_User").Valore.ToString
            End If

            actCursor.Chiudi()

            Return actRecord

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            actRecord.Reset(flagDefault)
            Return actRecord
        End Try

    End Function

    ''' <summary>
    ''' Inserts a judgement under a newly generated code and returns that code or -1. It uses the
    ''' same optional local-transaction pattern as the exam insert.
    ''' </summary>
    Public Function Table_LavGiudizi_Insert(ByVal actRecord As Record_Lav_Giudizi, Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim sqlQry, actCampo As String
        Dim ritorno As Integer
        Dim flagTransInCorso As Boolean = False
        Dim contaMans, contaMans2, contaVar As Integer

        actCampo = ""

        Try
            'NUOVO CODICE
            actRecord.codice = Me.GetNewCodice("a_Lav_Giudizi")

            If actRecord.codice < 0 Then Return -1

            'SCRITTURA RECORD MASTER
            sqlQry = "INSERT INTO " & "a_Lav_Giudizi" & " VALUES ("
            sqlQry = sqlQry & _indiceArchivio.ToString & ","
            sqlQry = sqlQry & actRecord.codice.ToString & ","
            sqlQry = sqlQry & actRecord.codLav.ToString & ","
            If actRecord.data = #1/1/1900# Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & Me._db.ScriviData(actRecord.data.ToString) & ","
            End If
            ' For tipoRischio, -99 means "not set" and is stored as 0, not as Null.
            ' Mans_TipoGiudizio and RI_TipoGiudizio follow the same rule further down.
            If actRecord.tipoRischio = -99 Then
                sqlQry = sqlQry & "0,"
            Else
                sqlQry = sqlQry & actRecord.tipoRischio.ToString & ","
            End If
            ' altriRischi(0..4) fill columns AltriRischi_1..AltriRischi_5. "@@@@@" entries are
            ' stored as Null.
            For contaVar = 0 To 4
                If actRecord.altriRischi(contaVar) = "@@@@@" Then
                    sqlQry = sqlQry & "Null,"
                Else
                    sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.altriRischi(contaVar)) & "',"
                End If
            Next

            If actRecord.mansGiudizio = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.mansGiudizio) & "',"
            End If
            If actRecord.mansLimitazioni = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.mansLimitazioni) & "',"
            End If
            If actRecord.mansPrescrizioni = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.mansPrescrizioni) & "',"
            End If
            If actRecord.mansTipoGiudizio = -99 Then
                sqlQry = sqlQry & "0,"
            Else
                sqlQry = sqlQry & actRecord.mansTipoGiudizio.ToString & ","
            End If

            If actRecord.riGiudizio = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.riGiudizio) & "',"
            End If
            If actRecord.riCondizioni = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.riCondizioni) & "',"
            End If
            If actRecord.riPrescrizioni = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.riPrescrizioni) & "',"
            End If
            If actRecord.riTipoGiudizio = -99 Then
                sqlQry = sqlQry & "0,"
            Else
                sqlQry = sqlQry & actRecord.riTipoGiudizio.ToString & ","
            End If

            If actRecord.commenti = "@@@@@" Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.commenti) & "',"
            End If
            ' Attivo is always quoted, with no sentinel check.
            sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.attivo) & "',"
            If actRecord.mod_data = #1/1/1900# Then
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & Me._db.ScriviData(actRecord.mod_data.ToString) & ","
            End If
            If actRecord.mod_user = "@@@@@" Then
                ' The VALUES list continues with a comma here because the two category strings
                ' follow. They are the last two columns of the table.
                sqlQry = sqlQry & "Null,"
            Else
                sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actRecord.mod_user) & "',"
            End If

            ' The 100 category elements are concatenated into a single string. The reading side
            ' accepts it only if its length is exactly 100. If any element is empty or longer than
            ' one character, the read-back produces all "N" instead. For example, 99 single
            ' characters plus one empty string gives a length of 99, which is rejected on read.
            For contaMans = 0 To 99
                actCampo = actCampo & actRecord.mansLimitazioniCategorie(contaMans)
            Next contaMans

            sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actCampo) & "',"
            ' actCampo is cleared so the second category string does not include the first one's
            ' characters.
            actCampo = ""

            For contaMans2 = 0 To 99
                actCampo = actCampo & actRecord.mansPrescrizioniCategorie(contaMans2)
            Next contaMans2
            ' The prescription categories close the VALUES list.
            sqlQry = sqlQry & "'" & FunzioniGen.TogliApici(actCampo) & "')"

            ' The transaction begins only once the full statement is built. Only the single
            ' EseguiComando call runs inside it.
            If flagTransazioneLoc Then
                Me._db.TransBegin(False)
                flagTransInCorso = True
            End If

            ritorno = Me._db.EseguiComando(sqlQry)

            ' A result of zero or less counts as failure. A local transaction is rolled back
            ' before -1 is returned.
            If ritorno <= 0 Then
                If flagTransazioneLoc And flagTransInCorso Then
                    Me._db.TransRollBack()
                    flagTransInCorso = False
                End If
                Return -1
            End If

            If flagTransazioneLoc And flagTransInCorso Then
                Me._db.TransCommit()
                flagTransInCorso = False
            End If

            Return actRecord.codice

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            If flagTransazioneLoc And flagTransInCorso Then
                Me._db.TransRollBack()
            End If
            Return -1
        End Try
    End Function

#End Region

End Class
