' Reads and writes the per-archive rows of a_File, a_SelezioneCriteri and a_Tariffe, refreshes a
' worker's summary row from its linked records, and deletes companies and workers in bulk. Every
' statement is built as text, limited to the current _indiceArchivio and run through _db, and each
' row read is copied field by field into a Record_ object whose Reset sets the values kept for
' Null columns. The writers share one transaction pattern: when flagTransazioneLoc is set they
' open a transaction through _db, roll it back at the first failed command and commit at the end;
' otherwise they open none of their own. Failures are reported through ExceptionMessage and
' returned as -1, an empty list or a reset record rather than thrown.
Option Strict Off
Option Explicit On

Imports LR

Partial Public Class DbArchivio

#Region " a_File "

    ''' <summary>
    ''' Returns the a_File rows that match the given filters, sorted by Riga, Rif1 and Rif2, or an
    ''' empty list after an error. The optional arguments use -99 and "@@@@@" to mean "not given",
    ''' so those exact values cannot be used as real filter values.
    ''' </summary>
    Friend Function Table_File_Get(ByVal codice As String, _
                                   ByVal tipo As String, _
                                   Optional ByVal riga As Integer = -99, _
                                   Optional ByVal rif1 As String = "@@@@@", _
                                   Optional ByVal rif2 As String = "@@@@@") As List(Of Record_File)
        Dim cursore As cursore
        Dim elenco As New List(Of Record_File)
        Dim SQL As String

        Try

            elenco.Clear()

            SQL = "SELECT * FROM a_File"
            ' The pair "DEFAULT"/"ZERO" switches to the rows of archive 0 and ignores every other
            ' filter. For example, codice "DEFAULT", tipo "ZERO" and riga 3 still return all
            ' archive-0 rows, not just row 3.
            If codice = "DEFAULT" And tipo = "ZERO" Then
                SQL = SQL & " WHERE Archivio = 0"
            Else
                SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
                ' An empty codice drops the Codice filter. Tipo is filtered on every other path,
                ' so an empty tipo still adds Tipo = '' to the query.
                If codice <> "" Then SQL = SQL & " AND Codice = '" & TogliApici(codice) & "'"
                SQL = SQL & " AND Tipo = '" & TogliApici(tipo) & "'"
                If riga <> -99 Then SQL = SQL & " AND Riga = " & riga.ToString
                If rif1 <> "@@@@@" Then SQL = SQL & " AND Rif1 = '" & TogliApici(rif1) & "'"
                If rif2 <> "@@@@@" Then SQL = SQL & " AND Rif2 = '" & TogliApici(rif2) & "'"
            End If
            SQL = SQL & " ORDER BY Riga, Rif1, Rif2"

            cursore = _db.Query(SQL)
            Do While Not cursore.Eof

                Dim actRecord As New Record_File
                ' Reset(True) fills the defaults first, and each field is overwritten only when
                ' its column is not Null, so a Null column keeps the default.
                actRecord.Reset(True)

                If Not cursore.Campi("Codice").IsNull Then actRecord.codice = cursore.Campi("Codice").Valore.ToString
                If Not cursore.Campi("Tipo").IsNull Then actRecord.tipo = cursore.Campi("Tipo").Valore.ToString
                ' Riga is copied as the raw column value, which relies on Option Strict Off for
                ' the implicit conversion to the type of riga.
                If Not cursore.Campi("Riga").IsNull Then actRecord.riga = cursore.Campi("Riga").Valore
                If Not cursore.Campi("Valore").IsNull Then actRecord.valore = cursore.Campi("Valore").Valore.ToString
                If Not cursore.Campi("Rif1").IsNull Then actRecord.rif1 = cursore.Campi("Rif1").Valore.ToString
                If Not cursore.Campi("Rif2").IsNull Then actRecord.rif2 = cursore.Campi("Rif2").Valore.ToString

                elenco.Add(actRecord)

                cursore.MoveNext()
            Loop
            cursore.Chiudi()

            Return elenco

        Catch ex As Exception
            ExceptionMessage(ex)
            elenco.Clear()
            Return elenco
        End Try
    End Function

    ''' <summary>
    ''' Upserts each record by its full key (archive, Codice, Tipo, Riga, Rif1, Rif2): a lookup
    ''' decides between updating Valore and inserting a new row. Returns 1 when every command
    ''' affects at least one row, including for an empty list, and -1 at the first failure. With
    ''' flagTransazioneLoc the rows already written are then rolled back; otherwise they stay
    ''' written.
    ''' </summary>
    Friend Function Table_File_Save(ByVal elenco As List(Of Record_File), _
                                    Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim cursore As cursore
        Dim SQL As String
        Dim flagTrans As Boolean = False

        Try

            For Each actRecord As Record_File In elenco

                SQL = "SELECT * FROM a_File"
                SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
                SQL = SQL & " AND Codice = '" & TogliApici(actRecord.codice) & "'"
                SQL = SQL & " AND Tipo = '" & TogliApici(actRecord.tipo) & "'"
                SQL = SQL & " AND Riga = " & actRecord.riga.ToString
                SQL = SQL & " AND Rif1 = '" & TogliApici(actRecord.rif1) & "'"
                SQL = SQL & " AND Rif2 = '" & TogliApici(actRecord.rif2) & "'"

                cursore = _db.Query(SQL)
                ' A row with this exact key exists, so only Valore changes. The key columns are
                ' repeated in the WHERE so the update targets the row the lookup found.
                If Not cursore.Eof Then
                    SQL = "UPDATE a_File"
                    ' Both empty text and "@@@@@" are stored as Null. For example, valore "" or
                    ' "@@@@@" gives SET Valore = Null, while "A" gives SET Valore = 'A'.
                    If actRecord.valore <> "" And actRecord.valore <> "@@@@@" Then
                        SQL = SQL & " SET Valore = '" & TogliApici(actRecord.valore) & "'"
                    Else
                        SQL = SQL & " SET Valore = Null"
                    End If
                    SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
                    SQL = SQL & " AND Codice = '" & TogliApici(actRecord.codice) & "'"
                    SQL = SQL & " AND Tipo = '" & TogliApici(actRecord.tipo) & "'"
                    SQL = SQL & " AND Riga = " & actRecord.riga.ToString
                    SQL = SQL & " AND Rif1 = '" & TogliApici(actRecord.rif1) & "'"
                    SQL = SQL & " AND Rif2 = '" & TogliApici(actRecord.rif2) & "'"
                Else
                    ' The INSERT names no columns, so these seven values are placed by position
                    ' and must follow the column order and count of a_File.
                    SQL = "INSERT INTO a_File VALUES ("
                    SQL = SQL & _indiceArchivio.ToString & ","
                    SQL = SQL & "'" & TogliApici(actRecord.codice) & "',"
                    SQL = SQL & "'" & TogliApici(actRecord.tipo) & "',"
                    SQL = SQL & actRecord.riga.ToString & ","
                    SQL = SQL & "'" & TogliApici(actRecord.valore) & "',"
                    SQL = SQL & "'" & TogliApici(actRecord.rif1) & "',"
                    SQL = SQL & "'" & TogliApici(actRecord.rif2) & "')"
                End If
                cursore.Chiudi()

                If SQL <> "" Then
                    ' The transaction is opened lazily before the first command, and flagTrans
                    ' records whether one is open to roll back or commit. An empty list never
                    ' starts one.
                    If flagTransazioneLoc And Not flagTrans Then
                        _db.TransBegin(False)
                        flagTrans = True
                    End If
                    ' A command that affects zero rows counts as a failure, the same as a negative
                    ' result.
                    If _db.EseguiComando(SQL) <= 0 Then
                        If flagTransazioneLoc And flagTrans Then
                            _db.TransRollBack()
                            flagTrans = False
                        End If
                        Return -1
                    End If
                End If

            Next
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try
    End Function

#End Region

#Region " Selezione Criteri "

    ''' <summary>
    ''' Removes every criteria row of one selection code in the current archive. Only a negative
    ''' command result fails, so deleting a code that has no rows still returns 1.
    ''' </summary>
    Friend Function Table_SelezioneCriteri_Delete(ByVal codice As Integer, _
                                                  Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim SQL As String
        Dim flagTrans As Boolean = False

        Try

            SQL = "DELETE FROM a_SelezioneCriteri"
            SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
            SQL = SQL & " AND Codice = " & codice.ToString

            ' The transaction opens whenever flagTransazioneLoc is set, because exactly one
            ' command follows.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If
            If _db.EseguiComando(SQL) < 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Loads the criteria rows of one selection code ordered by Riga, or only row riga when it is
    ''' not -99. Any error yields an empty list.
    ''' </summary>
    Friend Function Table_SelezioneCriteri_Get(ByVal codice As Integer, _
                              Optional ByVal riga As Integer = -99) As List(Of Record_SelezioneCriteri)
        Dim cursore As cursore
        Dim elenco As New List(Of Record_SelezioneCriteri)
        Dim SQL As String

        Try

            elenco.Clear()

            SQL = "SELECT * FROM a_SelezioneCriteri"
            SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
            SQL = SQL & " AND Codice = " & codice.ToString
            If riga <> -99 Then SQL = SQL & " AND Riga = " & riga.ToString
            SQL = SQL & " ORDER BY Riga"

            cursore = _db.Query(SQL)
            Do While Not cursore.Eof

                Dim actRecord As New Record_SelezioneCriteri
                actRecord.Reset(True)

                If Not cursore.Campi("Codice").IsNull Then actRecord.codice = cursore.Campi("Codice").Valore
                ' Riga goes through CInt, so a fractional stored value is rounded half to even. A
                ' value out of Integer range throws into the Catch, which empties the list.
                If Not cursore.Campi("Riga").IsNull Then actRecord.riga = CInt(cursore.Campi("Riga").Valore)
                If Not cursore.Campi("Valore").IsNull Then actRecord.valore = cursore.Campi("Valore").Valore.ToString

                elenco.Add(actRecord)

                cursore.MoveNext()
            Loop
            cursore.Chiudi()

            Return elenco

        Catch ex As Exception
            ExceptionMessage(ex)
            elenco.Clear()
            Return elenco
        End Try
    End Function

    ''' <summary>
    ''' Writes a whole new selection: one fresh code from GetNewCodice is shared by all rows, each
    ''' inserted with its riga and valore, and that code is returned. It never updates existing
    ''' rows, so a changed selection saved here goes under a new code.
    ''' </summary>
    Friend Function Table_SelezioneCriteri_Save(ByVal elenco As List(Of Record_SelezioneCriteri), _
                                                Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim SQL As String
        Dim flagTrans As Boolean = False
        Dim codice As Integer = 0

        Try

            ' The code is taken before any insert and before the transaction opens, and a negative
            ' result aborts with -1. With an empty list the code is still taken and returned,
            ' although no row is written.
            codice = GetNewCodice("a_SelezioneCriteri")
            If codice < 0 Then Return -1

            For Each actRecord As Record_SelezioneCriteri In elenco
                SQL = "INSERT INTO a_SelezioneCriteri VALUES ("
                SQL = SQL & _indiceArchivio.ToString & ","
                SQL = SQL & codice.ToString & ","
                SQL = SQL & CInt(actRecord.riga).ToString & ","
                ' Only "@@@@@" maps to Null here. An empty valore is stored as empty text, whereas
                ' the a_File update stores it as Null.
                If actRecord.valore = "@@@@@" Then
                    SQL = SQL & "Null)"
                Else
                    SQL = SQL & "'" & TogliApici(actRecord.valore) & "')"
                End If
                If SQL <> "" Then
                    If flagTransazioneLoc And Not flagTrans Then
                        _db.TransBegin(False)
                        flagTrans = True
                    End If
                    If _db.EseguiComando(SQL) <= 0 Then
                        If flagTransazioneLoc And flagTrans Then
                            _db.TransRollBack()
                            flagTrans = False
                        End If
                        Return -1
                    End If
                End If
            Next
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If
            ' On success the method returns the shared code rather than 1. Failure is always -1.
            Return codice

        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try
    End Function

#End Region

#Region " a_Tariffe "

    ''' <summary>
    ''' Returns the tariff with the given code. When no row exists or an error occurs, it returns a
    ''' record reset with flagDefault instead. If several rows matched, only the first would be
    ''' read.
    ''' </summary>
    Friend Function Table_Tariffe_Get(ByVal codice As Integer, _
                                      ByVal flagDefault As Boolean) As Record_Tariffe
        Dim cursore As cursore
        Dim actRecord As New Record_Tariffe
        Dim SQL As String

        Try

            actRecord.Reset(flagDefault)

            SQL = "SELECT * FROM a_Tariffe"
            SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
            SQL = SQL & " AND Codice = " & codice.ToString

            cursore = _db.Query(SQL)
            If Not cursore.Eof Then
                If Not cursore.Campi("Codice").IsNull Then actRecord.codice = cursore.Campi("Codice").Valore
                If Not cursore.Campi("Anno").IsNull Then actRecord.anno = cursore.Campi("Anno").Valore
                If Not cursore.Campi("Ditta").IsNull Then actRecord.codDitta = cursore.Campi("Ditta").Valore
                If Not cursore.Campi("Prestazione").IsNull Then actRecord.prestazione = cursore.Campi("Prestazione").Valore.ToString
                If Not cursore.Campi("Tipo").IsNull Then actRecord.tipo = cursore.Campi("Tipo").Valore.ToString
                If Not cursore.Campi("Tariffa").IsNull Then actRecord.tariffa = cursore.Campi("Tariffa").Valore
            End If
            cursore.Chiudi()

            Return actRecord

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Resetting again discards any fields filled before the failure, so a failed read
            ' never returns a half-filled record.
            actRecord.Reset(flagDefault)
            Return actRecord
        End Try
    End Function

    ''' <summary>
    ''' Gives actRecord.codice a fresh code from GetNewCodice, inserts the row and returns that
    ''' code, or -1 if the code or the insert fails.
    ''' </summary>
    Friend Function Table_Tariffe_Insert(ByVal actRecord As Record_Tariffe, _
                                         Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim SQL As String
        Dim flagTrans As Boolean = False

        Try

            actRecord.codice = GetNewCodice("a_Tariffe")
            If actRecord.codice < 0 Then Return -1

            ' A positional INSERT: the values for archive, code, anno, codDitta, prestazione, tipo
            ' and tariffa must follow the column order of a_Tariffe.
            SQL = "INSERT INTO a_Tariffe VALUES ("
            SQL = SQL & _indiceArchivio.ToString & ","
            SQL = SQL & actRecord.codice.ToString & ","
            SQL = SQL & actRecord.anno.ToString & ","
            SQL = SQL & actRecord.codDitta.ToString & ","
            SQL = SQL & "'" & TogliApici(actRecord.prestazione) & "',"
            ' A tipo of "@@@@@" is written as Null. Any other text, including empty text, is
            ' stored as given.
            If actRecord.tipo = "@@@@@" Then
                SQL = SQL & "Null,"
            Else
                SQL = SQL & "'" & TogliApici(actRecord.tipo) & "',"
            End If
            ' ToString on the decimal follows the current culture, so the text passes through
            ' _db.ScriviDecimale before it goes into the statement.
            SQL = SQL & _db.ScriviDecimale(actRecord.tariffa.ToString) & ")"

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If
            If _db.EseguiComando(SQL) <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return actRecord.codice

        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Rewrites every non-key column of the tariff identified by actRecord.codice, but only after
    ''' DatiValidi(False) accepts the record. Returns the number of rows changed. Zero rows, for
    ''' example for an unknown code, counts as failure and returns -1.
    ''' </summary>
    Friend Function Table_Tariffe_Update(ByVal actRecord As Record_Tariffe, _
                                         Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim SQL As String
        Dim numRecord As Integer = -1
        Dim flagTrans As Boolean = False

        Try

            If Not actRecord.DatiValidi(False) Then Return -1

            SQL = "UPDATE a_Tariffe SET"
            SQL = SQL & " Anno = " & actRecord.anno.ToString & ","
            SQL = SQL & " Ditta = " & actRecord.codDitta.ToString & ","
            SQL = SQL & " Prestazione = '" & TogliApici(actRecord.prestazione) & "',"
            If actRecord.tipo = "@@@@@" Then
                SQL = SQL & " Tipo = Null,"
            Else
                SQL = SQL & " Tipo = '" & TogliApici(actRecord.tipo) & "',"
            End If
            SQL = SQL & " Tariffa = " & _db.ScriviDecimale(actRecord.tariffa.ToString)
            SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
            SQL = SQL & " AND Codice = " & actRecord.codice.ToString

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If
            numRecord = _db.EseguiComando(SQL)
            If numRecord <= 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return numRecord

        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Deleting zero rows still returns 1. Only a negative command result is treated as failure.
    ''' </summary>
    Friend Function Table_Tariffe_Delete(ByVal codice As Integer, _
                                         Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        Dim SQL As String
        Dim flagTrans As Boolean = False

        Try

            SQL = "DELETE FROM a_Tariffe"
            SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
            SQL = SQL & " AND Codice = " & codice.ToString

            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If
            If _db.EseguiComando(SQL) < 0 Then
                If flagTransazioneLoc And flagTrans Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If
            If flagTransazioneLoc And flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTransazioneLoc And flagTrans Then _db.TransRollBack()
            Return -1
        End Try
    End Function

#End Region

#Region " Funzioni Generali "

    ''' <summary>
    ''' Refreshes worker codice's summary row in a_Lav from its latest personal record and its
    ''' current work record, and writes the row only when the referenced record codes differ.
    ''' Returns 0 when nothing changed and -1 when no personal record exists or an error occurs.
    ''' Otherwise it returns the result of Table_Lav_Update, which alone receives
    ''' flagTransazioneLoc.
    ''' </summary>
    Private Function AggiornaLavoratore(ByVal codice As Integer, _
                                        Optional ByVal flagTransazioneLoc As Boolean = False, _
                                        Optional ByVal flagAggiornaControllo As Boolean = True) As Integer
        Dim cursore As cursore
        Dim actRecordLavAnagrafica As Record_Lav_Anagrafica
        Dim indiceMaxAnagrafica As Integer
        Dim indiceMaxAnamLav As Integer
        Dim flagModificaDati As Boolean
        Dim actRecordLavAnamLav As Record_Lav_AnamLav
        Dim actRecordLav As Record_Lav

        actRecordLav = New Record_Lav
        actRecordLavAnagrafica = New Record_Lav_Anagrafica
        actRecordLavAnamLav = New Record_Lav_AnamLav

        indiceMaxAnagrafica = 0
        indiceMaxAnamLav = 0
        flagModificaDati = False

        Dim SQL As String
        Dim valoreScalar As Object

        Try

            ' ricerca dell'indice di anagrafica massimo
            SQL = "SELECT MAX(Codice) FROM a_Lav_Anagrafica"
            SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
            SQL = SQL & " AND Lavoratore = " & codice.ToString
            SQL = SQL & " AND Attivo = 'S'"
            valoreScalar = _db.QueryScalar(SQL)
            ' MAX over no matching rows gives Null. Both DBNull and Nothing are read as 0, meaning
            ' "none found".
            If valoreScalar Is DBNull.Value Or valoreScalar Is Nothing Then
                indiceMaxAnagrafica = 0
            Else
                indiceMaxAnagrafica = CInt(valoreScalar)
            End If

            ' ricerca dell'indice di anagrafica massimo, cercando anche nelle anagrafiche non attive
            If indiceMaxAnagrafica = 0 Then
                ' If no active personal record exists, the highest code among all records,
                ' inactive ones included, is used instead. For example, one inactive record with
                ' code 4 and no active ones gives 4.
                SQL = "SELECT MAX(Codice) FROM a_Lav_Anagrafica"
                SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
                SQL = SQL & " AND Lavoratore = " & codice.ToString
                valoreScalar = _db.QueryScalar(SQL)
                If valoreScalar Is DBNull.Value Or valoreScalar Is Nothing Then
                    indiceMaxAnagrafica = 0
                Else
                    indiceMaxAnagrafica = CInt(valoreScalar)
                End If
            End If

            ' in teoria non dovrebbe mai capitare se il lavoratore ha dati in a_Lav
            If indiceMaxAnagrafica = 0 Then Return -1

            ' ricerca dell'indice di anagrafica lavoro massimo
            SQL = "SELECT Codice FROM a_Lav_AnamLav"
            SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
            SQL = SQL & " AND Lavoratore = " & codice.ToString
            ' Only active work records that are still open (no end date, or an end after the
            ' database's current date) qualify. Descending Inizio then Codice puts the latest
            ' start first, with ties going to the higher code.
            SQL = SQL & " AND (Fine Is Null Or Fine > " & _db.FunzioneGetData & ")"
            SQL = SQL & " AND Attivo = 'S'"
            SQL = SQL & " ORDER BY Inizio DESC, Codice DESC"
            cursore = _db.Query(SQL)
            ' Only the first row is read. If no row qualifies, indiceMaxAnamLav stays 0 and the
            ' worker is handled as having no current work record further down.
            If Not cursore.Eof Then
                If Not cursore.Campi("Codice").IsNull Then indiceMaxAnamLav = cursore.Campi("Codice").Valore
            End If
            cursore.Chiudi()

            ' preleva l'anagrafica del lavoratore
            actRecordLavAnagrafica = Table_LavAnagrafica_Get(indiceMaxAnagrafica, True)

            ' preleva i dati base del lavoratore
            actRecordLav = Table_Lav_Get(codice, True)

            ' controlla se l'anagrafica è cambiata
            If actRecordLav.maxAnagr <> actRecordLavAnagrafica.codice Then
                flagModificaDati = True
            End If
            actRecordLav.cf = actRecordLavAnagrafica.cf
            actRecordLav.nome = actRecordLavAnagrafica.nome
            actRecordLav.sesso = actRecordLavAnagrafica.sesso
            actRecordLav.n_data = actRecordLavAnagrafica.n_data
            actRecordLav.maxAnagr = actRecordLavAnagrafica.codice
            ' mod_data and mod_user are set here but are saved only if a change is detected. With
            ' flagAggiornaControllo False, the previous audit values are kept.
            If flagAggiornaControllo Then
                actRecordLav.mod_data = Now.Date
                actRecordLav.mod_user = actUser.CF
            End If

            ' preleva i dati dello stato del lavoratore
            If indiceMaxAnamLav <> 0 Then
                actRecordLavAnamLav = Table_LavAnamLav_Get(indiceMaxAnamLav, True)

                ' controlla se lo stato è cambiato
                If actRecordLav.maxLav <> actRecordLavAnamLav.codice Then
                    flagModificaDati = True
                End If
                actRecordLav.codDitta = actRecordLavAnamLav.codDitta
                actRecordLav.descrDitta = actRecordLavAnamLav.descrDitta
                actRecordLav.codGruppo = actRecordLavAnamLav.codGruppo
                actRecordLav.maxLav = actRecordLavAnamLav.codice
            Else
                ' With no current work record, the company fields are cleared to 0 and "@@@@@" and
                ' a write is forced every time, even when they were already cleared.
                flagModificaDati = True
                actRecordLav.codDitta = 0
                actRecordLav.descrDitta = "@@@@@"
                actRecordLav.codGruppo = 0
                actRecordLav.maxLav = 0
            End If

            ' se nessun dato collegato è cambiato ritorna 0
            If Not flagModificaDati Then Return 0

            ' aggiornamento dei dati
            Return Table_Lav_Update(actRecordLav, flagTransazioneLoc)

        Catch ex As Exception
            ExceptionMessage(ex)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Elimina le ditte e i lavoratori passati negli elenchi e poi gli orfani
    ''' </summary>
    Friend Function Elimina_Elenchi(ByVal elencoDitte As List(Of Integer), _
                                    ByVal elencoLavoratori As List(Of Integer)) As Integer
        ' Opens its own transaction whether or not a caller has one, so all deletions and the
        ' orphan cleanup commit or roll back together. Returns 1 on success and -1 on any failure.
        Dim SQL As String = ""
        Dim flagTrans As Boolean = False
        Try

            _db.TransBegin(False)
            flagTrans = True

            For Each indice As Integer In elencoDitte
                ' eliminazione delle ditte
                SQL = "DELETE FROM a_Ditte"
                SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
                SQL = SQL & " AND Codice = " & indice.ToString
                ' A delete that removes zero rows is accepted, so codes that no longer exist pass
                ' through. Only a negative result aborts, and it rolls back every earlier
                ' deletion.
                If _db.EseguiComando(SQL) < 0 Then
                    _db.TransRollBack()
                    flagTrans = False
                    Return -1
                End If
            Next

            For Each indice As Integer In elencoLavoratori
                ' eliminazione dei lavoratori
                SQL = "DELETE FROM a_Lav"
                SQL = SQL & " WHERE Archivio = " & _indiceArchivio.ToString
                SQL = SQL & " AND Codice = " & indice.ToString
                If _db.EseguiComando(SQL) < 0 Then
                    _db.TransRollBack()
                    flagTrans = False
                    Return -1
                End If
            Next


            ' elimina gli orfani
            Dim numRecord As Integer = EliminaOrfani(False)
            ' EliminaOrfani is called while this transaction is still pending. Any result that is
            ' not positive rolls back the company and worker deletions as well.
            If numRecord <= 0 Then
                _db.TransRollBack()
                flagTrans = False
                Return -1
            End If

            If flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If
            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)
            If flagTrans Then _db.TransRollBack()
            Return -1
        End Try
    End Function


#End Region

End Class
