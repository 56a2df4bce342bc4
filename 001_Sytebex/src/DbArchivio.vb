' Manages the archives kept in a database: listing them, creating one, deleting one with all its
' data, and removing the records of deactivated entries. Each public step opens its own connection
' through the shared _db object, runs its SQL, and closes it with ChiudiDB(True) on every exit
' path, including the GoTo fine path and the exception handler. Multi-table changes run inside a
' transaction, and a local flag records whether that transaction is still open. The exception
' handler uses the flag to decide whether to roll back. EliminaDisattivati is the exception: it
' works on a connection that is already open and uses the archive index stored in _indiceArchivio.
Partial Public Class DbArchivio
    ''' <summary>
    ''' Connection object shared by every method of the class; each method either opens it itself or
    ''' expects it to be open already.
    ''' </summary>
    Private _db As New DataAccess.Database
    ''' <summary>
    ''' Result of the last Apri call; EliminaDb tests this value even when it skipped the open
    ''' because the connection lookup failed.
    ''' </summary>
    Private _dbAperto As Boolean = False
    Private _indiceConnessione As Integer = 0
    ''' <summary>
    ''' Archive the instance is working on; NuovoArchivio overwrites it with the new index, and it
    ''' stays set after that call returns.
    ''' </summary>
    Private _indiceArchivio As Integer = 0
    Private _nomeArchivio As String = ""
    Private _tipoArchivio As DataAccess.Database.DbType = 0
    Private _versione As Int16
    Private _password As String = ""
    Private _pwdOwner As String = ""
    Private _discendentiDitta As New Dictionary(Of String, String)
    Private _elencoDiscendentiDitta As New Dictionary(Of Integer, List(Of Integer))

#Region "Main_Functions"
    ''' <summary>
    ''' Restituisce l'elenco degli archivi presenti nel database
    ''' Necessita del parametro stringa di connessione per essere sicuro di prendere l'archivio giusto
    ''' </summary>
    ''' <param name="tipoDb"></param>
    ''' <param name="stringaConn"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetElencoArchivi(ByVal tipoDb As DataAccess.Database.DbType, _
                                     ByVal stringaConn As String) As DataTable
        ' Created before the Try, so every failure path returns an empty table instead of Nothing.
        Dim table As New DataTable
        Dim errMsg As String = ""

        Try
            _dbAperto = _db.Apri(tipoDb, stringaConn, errMsg)
            If Not _dbAperto Then
                Dim txt As String = FunzioniLoc.systemDB.VociLingua(9999, "Impossibile aprire il database.")
                If errMsg <> "" Then
                    txt &= "" & vbCrLf & vbCrLf & errMsg
                End If
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, txt)
                ' Jumps to fine so the connection is still closed and the empty table is returned.
                GoTo fine
            End If

            ' DescrOwner starts as an empty literal column and is filled in by the loop below;
            ' rows with no owner keep the empty value.
            Dim sql As String = "SELECT Codice, Nome, Commenti, Attivo, Pwd, PwdOwner, '' As DescrOwner FROM a_Archivi"
            sql = sql & " ORDER BY Nome"

            table = _db.GetDataTable(sql)

            Dim pwdOwner As String
            Dim dsc As String
            For Each row As DataRow In table.Rows
                pwdOwner = row.Item("PwdOwner").ToString
                If pwdOwner <> "" Then
                    dsc = FunzioniLoc.systemDB.GetUserName(pwdOwner)
                    ' An owner code that GetUserName cannot resolve is shown as "???" rather than
                    ' left blank.
                    If dsc = "" Then
                        dsc = "???"
                    End If
                    row.Item("DescrOwner") = dsc
                End If
            Next

fine:
            ChiudiDB(True)

            Return table
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ChiudiDB(True)
            Return table
        End Try
    End Function

    ''' <summary>
    ''' Inserisce un nuovo archivio e restituisce il suo indice oppure un valore minore o uguale a '0' in caso di problemi
    ''' </summary>
    ''' <param name="tipoDb"></param>
    ''' <param name="stringaConn"></param>
    ''' <param name="nomeArchivio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function NuovoArchivio(ByVal tipoDb As DataAccess.Database.DbType, _
                                  ByVal stringaConn As String, _
                                  ByVal nomeArchivio As String) As Integer
        Dim flgTransaz As Boolean = False
        ' Return convention: -1 on any failure, 0 when the name is already used, otherwise the
        ' positive index of the new archive.
        Dim retValue As Integer = -1
        Dim record As Record_Archivi = Nothing
        Dim listaFile As New List(Of Record_File)
        Dim indiceArchivio As Integer = 0
        Dim errMsg As String = ""
        Dim rs As DataAccess.cursore
        Dim sql As String
        Dim i As Integer

        Try
            _dbAperto = _db.Apri(tipoDb, stringaConn, errMsg)
            If Not _dbAperto Then
                Dim txt As String = FunzioniLoc.systemDB.VociLingua(9999, "Impossibile aprire il database.")
                If errMsg <> "" Then
                    txt &= "" & vbCrLf & vbCrLf & errMsg
                End If
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, txt)
                GoTo fine
            End If

            'controlla se il nome dell'archivio è già usato
            sql = "SELECT * FROM a_Archivi"
            ' The name is passed through FunzioniGen.TogliApici before it is placed inside the
            ' quoted SQL literal.
            sql = sql & " WHERE Nome = '" & FunzioniGen.TogliApici(nomeArchivio) & "'"

            rs = _db.Query(sql)
            ' Any returned row means the name exists; the cursor and the connection are closed
            ' before the early return of 0.
            If Not rs.Eof Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.VociLingua(5651, "Nome archivio già esistente"))
                rs.Chiudi()
                ChiudiDB(True)
                Return 0
            End If
            rs.Chiudi()

            ' The record is reset, then only the name and the active flag "S" are set before
            ' insertion.
            record.Reset(True)
            record.nome = nomeArchivio
            record.attivo = "S"
            ' The archive row and its copied file table are written in one transaction, so neither
            ' is kept without the other.
            _db.TransBegin(False)
            flgTransaz = True

            indiceArchivio = Table_Archivi_Insert(record, False)
            ' A non-positive index counts as a failed insert; clearing flgTransaz skips the copy
            ' step, and retValue stays -1.
            If indiceArchivio <= 0 Then
                _db.TransRollBack()
                flgTransaz = False
            End If

            If flgTransaz Then
                'copia la tabella di default
                listaFile = Table_File_Get("DEFAULT", "ZERO", -99, "@@@@@", "@@@@@")
                'reimposta l'indice dell'archivio perchè sia quello del nuovo archivio
                _indiceArchivio = indiceArchivio
                ' This must follow the assignment above, because the save uses _indiceArchivio to
                ' decide which archive the rows belong to.
                i = Table_File_Save(listaFile, False)
                ' Only a negative result rolls back; zero or more commits and returns the new
                ' index.
                If i < 0 Then
                    _db.TransRollBack()
                    flgTransaz = False
                Else
                    _db.TransCommit()
                    flgTransaz = False
                    retValue = indiceArchivio
                End If
            End If

fine:
            ChiudiDB(True)
            Return retValue
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' The flag is still True only if the exception came while the transaction was open, so
            ' a committed or rolled-back transaction is not touched again.
            If flgTransaz Then
                _db.TransRollBack()
            End If
            ChiudiDB(True)
            Return retValue
        End Try
    End Function

    ''' <summary>
    ''' Elimina tutti i dati associati ad un archivio
    ''' </summary>
    ''' <param name="indiceConn">Indice della connessione</param>
    ''' <param name="indiceArchivio">Indice dell'archivio da cancellare</param>
    ''' <returns>1 se l'archivio è stato cancellato oppure -1 in caso di problemi</returns>
    ''' <remarks>
    ''' Viene controllato che non ci sia una password associata all'archivio e in tal caso 
    ''' la cancellazione non viene eseguita
    ''' </remarks>
    Friend Function EliminaDb(ByVal tipoDb As DataAccess.Database.DbType, _
                              ByVal indiceConn As Integer, _
                              ByVal indiceArchivio As Integer) As Integer
        Dim connessione As New FunzioniLoc.Connessione
        Dim flgEliminaOK As Boolean = True
        Dim errMsg As String = ""
        Dim retValue As Integer = -1
        Dim flgTrans As Boolean = False
        Dim sql As String
        Dim i As Integer
        Dim rec As New Record_Archivi

        Try

            ' The connection string comes from the system database by index; a code of 0 or less
            ' means no string was found, and no open is attempted.
            connessione = FunzioniLoc.systemDB.Table_Connessione_Get(indiceConn)
            If connessione.codice > 0 Then
                _dbAperto = _db.Apri(tipoDb, connessione.stringa, errMsg)
            End If

            If Not _dbAperto Then
                GoTo fine
            End If

            rec = Table_Archivi_Get(indiceArchivio, True)
            ' Both "@@@@@" and an empty string mean the archive has no password.
            If rec.password <> "@@@@@" And _
               rec.password <> "" Then
                ' se è con password devo verificare che sia chi dice di essere
                If rec.owner <> FunzioniLoc.actUser.CF Then
                    Dim dscOwner As String = "???"
                    Dim msg As String = FunzioniLoc.systemDB.VociLingua(5656, "Archivio bloccato con password dall'utente")
                    If rec.owner <> "" Then
                        dscOwner = FunzioniLoc.systemDB.GetUserName(rec.owner)
                        If dscOwner = "" Then
                            dscOwner = "???"
                        End If
                    End If
                    msg &= " " & dscOwner
                    FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, msg)
                    flgEliminaOK = False
                End If
            End If

            If flgEliminaOK Then
                _db.TransBegin(False)
                flgTrans = True
                ' Deletes this archive's rows from each of the 29 dependent tables. For example,
                ' indiceArchivio 7 at step 8 gives "DELETE FROM a_Lav WHERE Archivio = 7". The
                ' first negative result rolls back and leaves the loop.
                For i = 1 To 29
                    sql = "DELETE FROM "
                    Select Case i
                        Case 1
                            sql = sql & "a_Ditte"
                        Case 2
                            sql = sql & "a_Ditte_Allegati"
                        Case 3
                            sql = sql & "a_Ditte_Gruppi"
                        Case 4
                            sql = sql & "a_Ditte_Mansioni"
                        Case 5
                            sql = sql & "a_Ditte_Note"
                        Case 6
                            sql = sql & "a_Ditte_Sopralluoghi"
                        Case 7
                            sql = sql & "a_File"
                        Case 8
                            sql = sql & "a_Lav"
                        Case 9
                            sql = sql & "a_Lav_AccertRichiesti"
                        Case 10
                            sql = sql & "a_Lav_Allegati"
                        Case 11
                            sql = sql & "a_Lav_Anagrafica"
                        Case 12
                            sql = sql & "a_Lav_AnamFam"
                        Case 13
                            sql = sql & "a_Lav_AnamFis"
                        Case 14
                            sql = sql & "a_Lav_AnamLav"
                        Case 15
                            sql = sql & "a_Lav_AnamPatRem"
                        Case 16
                            sql = sql & "a_Lav_DiarioAssist"
                        Case 17
                            sql = sql & "a_Lav_Esami"
                        Case 18
                            sql = sql & "a_Lav_Esami_Zoom"
                        Case 19
                            sql = sql & "a_Lav_Giudizi"
                        Case 20
                            sql = sql & "a_Lav_Infortuni"
                        Case 21
                            sql = sql & "a_Lav_Note"
                        Case 22
                            sql = sql & "a_Lav_Vaccinazioni"
                        Case 23
                            sql = sql & "a_Lav_Visite"
                        Case 24
                            sql = sql & "a_Lav_Visite_Esami"
                        Case 25
                            sql = sql & "a_Rischi"
                        Case 26
                            sql = sql & "a_SelezioneCriteri"
                        Case 27
                            sql = sql & "a_StampaDet"
                        Case 28
                            sql = sql & "a_StampaTes"
                        Case 29
                            sql = sql & "a_Tariffe"
                    End Select
                    sql = sql & " WHERE Archivio = " & indiceArchivio.ToString
                    If _db.EseguiComando(sql) < 0 Then
                        _db.TransRollBack()
                        flgTrans = False
                        Exit For
                    End If
                Next

                ' flgTrans is False here only after a failed child delete, so the a_Archivi row is
                ' removed only when every dependent table was cleared.
                If flgTrans Then
                    ' The master row goes last, after all rows that refer to it have been deleted.
                    sql = "DELETE FROM a_Archivi WHERE Codice = " & indiceArchivio.ToString
                    If _db.EseguiComando(sql) < 0 Then
                        _db.TransRollBack()
                        flgTrans = False
                        retValue = -1
                    Else
                        _db.TransCommit()
                        flgTrans = False
                        retValue = 1
                    End If
                End If
            End If

fine:
            ChiudiDB(True)
            Return retValue
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' Rolls back only when the exception came while the transaction opened above was still
            ' pending.
            If flgTrans Then
                _db.TransRollBack()
            End If
            ChiudiDB(True)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Elimina dati associati ad anagrafiche lavoratori disattivate
    ''' </summary>
    ''' <returns>1 se l'eliminazione è riuscita o -1 in caso di errore</returns>
    ''' <remarks></remarks>
    Friend Function EliminaDisattivati(Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        ' Stays False when the caller manages the transaction, so this method never commits or
        ' rolls back a transaction it did not open.
        Dim flgTrans As Boolean = False
        Dim sqlDelete As String = ""
        Dim retValue As Integer
        Dim count As Integer

        Try
            ' With the default False, no transaction is opened here; the deletes run in whatever
            ' transaction the caller opened, or in none.
            If flagTransazioneLoc Then
                _db.TransBegin(True)
                flgTrans = True
            End If
            ' Covers 21 of the tables cleared by EliminaDb; a_File, a_Lav_Esami_Zoom,
            ' a_Lav_Visite_Esami, a_Rischi, a_SelezioneCriteri, a_StampaDet, a_StampaTes and
            ' a_Tariffe are not touched.
            For i As Integer = 1 To 21
                sqlDelete = "DELETE FROM "
                Select Case i
                    Case 1
                        sqlDelete &= "a_Ditte"
                    Case 2
                        sqlDelete &= "a_Ditte_Allegati"
                    Case 3
                        sqlDelete &= "a_Ditte_Gruppi"
                    Case 4
                        sqlDelete &= "a_Ditte_Mansioni"
                    Case 5
                        sqlDelete &= "a_Ditte_Note"
                    Case 6
                        sqlDelete &= "a_Ditte_Sopralluoghi"
                    Case 7
                        sqlDelete &= "a_Lav"
                    Case 8
                        sqlDelete &= "a_Lav_AccertRichiesti"
                    Case 9
                        sqlDelete &= "a_Lav_Allegati"
                    Case 10
                        sqlDelete &= "a_Lav_Anagrafica"
                    Case 11
                        sqlDelete &= "a_Lav_AnamFam"
                    Case 12
                        sqlDelete &= "a_Lav_AnamFis"
                    Case 13
                        sqlDelete &= "a_Lav_AnamLav"
                    Case 14
                        sqlDelete &= "a_Lav_AnamPatRem"
                    Case 15
                        sqlDelete &= "a_Lav_DiarioAssist"
                    Case 16
                        sqlDelete &= "a_Lav_Esami"
                    Case 17
                        sqlDelete &= "a_Lav_Giudizi"
                    Case 18
                        sqlDelete &= "a_Lav_Infortuni"
                    Case 19
                        sqlDelete &= "a_Lav_Note"
                    Case 20
                        sqlDelete &= "a_Lav_Vaccinazioni"
                    Case 21
                        sqlDelete &= "a_Lav_Visite"
                End Select
                ' Uses the archive index stored on the instance; the method never calls Apri or
                ' ChiudiDB, so the connection must already be open and the archive already set.
                sqlDelete &= " WHERE Archivio = " & _indiceArchivio.ToString
                ' Only rows flagged Attivo = 'N' are removed, and each listed table is filtered on
                ' its own Attivo column.
                sqlDelete &= " AND Attivo = 'N'"
                ' On the first failed delete, a local transaction is rolled back; otherwise the
                ' method only returns -1 and leaves rollback to the caller.
                If _db.EseguiComando(sqlDelete) < 0 Then
                    If flagTransazioneLoc Then
                        _db.TransRollBack()
                        flgTrans = False
                    End If
                    retValue = -1
                    GoTo fine
                End If
            Next
            'elimina gli orfani
            count = EliminaOrfani(False)
            ' A count of zero is treated as failure, the same as a negative one, so the whole
            ' operation is undone when a local transaction is in use.
            If count <= 0 Then
                If flagTransazioneLoc Then
                    _db.TransRollBack()
                    flgTrans = False
                End If
                retValue = -1
                GoTo fine
            End If
            ' Commits only a transaction opened by this call; a caller-owned transaction is left
            ' open for the caller to finish.
            If flagTransazioneLoc And flgTrans Then
                _db.TransCommit()
                flgTrans = False
            End If
            retValue = 1
fine:
            Return retValue
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
            ' The rollback runs only for a transaction this call opened and has not yet ended.
            If flagTransazioneLoc And flgTrans Then
                _db.TransRollBack()
            End If
            Return -1
        End Try
    End Function

#End Region

End Class
