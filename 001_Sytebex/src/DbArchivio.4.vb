' Upgrades an archive's database from the version stored in _versione to version 119 in numbered
' steps from 103 to 119, and runs each step only when the starting version is below its threshold.
' The first step that applies opens one transaction on _db, and every later step joins it. The
' commit happens only at the end, so a failure anywhere undoes the work of all steps together,
' including the version numbers they stored. Steps change the schema with separate SQL text for
' MsAccess and SqlServer, rewrite rows filtered by _indiceArchivio, or load and save records one
' by one through the Table_*_Get and Table_*_Update helpers. Most steps end by storing their
' number through ParamSave(1, ...), and MainMenu's progress bar is advanced between most steps.
Imports System.Data.OleDb

Partial Public Class DbArchivio

#Region "Aggiornamento dalle versioni precedenti"
    ''' <summary>
    ''' Returns True when every step that applies has run and any transaction it opened has been
    ''' committed. Returns False after a failed command, a negative save result or an exception,
    ''' rolling back the open transaction in each case except the first step's validation failure,
    ''' where none is open yet. _versione is read but never updated here, so every threshold is
    ''' compared with the starting version. For example, _versione = 108 skips steps 103 to 108 and
    ''' the later 107 block, then runs steps 109 through 119 in order. Steps must stay in ascending
    ''' order, because some rely on earlier schema changes.
    ''' </summary>
    Private Function AggiornaArchivio() As Boolean
        ' Cursor used only by step 117 to read the old AltriSintomi values.
        Dim cur As DataAccess.cursore
        Dim strSql As String
        ' codice holds a scalar result in step 104 and is reused as the loop variable of several
        ' record loops; recFile holds the last save result, where a negative value means failure.
        Dim codice As Integer, recFile As Integer
        ' Raw result of the MIN query in step 104, which may be Nothing or DBNull.
        Dim valore As Object
        ' True once this method has opened the transaction. Each step then begins it at most once,
        ' and the commit and the exception handler know whether there is anything to end.
        Dim InTrans As Boolean

        InTrans = False
        recFile = -1
        Try
            ' Step 103 copies a long text from the system database into this archive as a single
            ' file record.
            If _versione < 103 Then
                Dim strAppo As String = ""
                Dim listaOut As New List(Of Record_File)
                Dim recTxt As New Record_File
                ' When the IntroRelazione text is empty, the whole step is skipped, including its
                ' version number; later steps store their own numbers.
                strAppo = FunzioniLoc.systemDB.VociTestoLungo("IntroRelazione")
                If strAppo <> "" Then
                    listaOut.Clear()
                    recTxt.Reset(False)
                    ' The record is of type TXT under code RELAZIONE, row 0, with both references
                    ' set to "*".
                    recTxt.codice = "RELAZIONE"
                    recTxt.tipo = "TXT"
                    recTxt.riga = 0
                    recTxt.valore = strAppo
                    recTxt.rif1 = "*"
                    recTxt.rif2 = "*"
                    ' A record rejected here ends the upgrade without a rollback. No transaction
                    ' is open yet, because this is the first step and InTrans is still False.
                    If recTxt.DatiValidi(False) Then
                        listaOut.Add(recTxt)
                    Else
                        Return False
                    End If

                    ' The transaction opens only after validation, so a rejected record leaves
                    ' nothing to undo.
                    If Not InTrans Then
                        _db.TransBegin(False)
                        InTrans = True
                    End If
                    recFile = Table_File_Save(listaOut, False)
                    ' A negative result from Table_File_Save undoes the saved file record before
                    ' returning.
                    If recFile < 0 Then
                        _db.TransRollBack()
                        Return False
                    End If

                    ' memorizzo il numero dell'ultima versione aggiornata
                    recFile = ParamSave(1, "103")
                    ' ParamSave writes the step number as text into parameter 1 inside the open
                    ' transaction, so a later rollback also undoes the stored version; every later
                    ' step repeats this pattern.
                    If recFile < 0 Then
                        _db.TransRollBack()
                        Return False
                    End If
                End If
            End If

            ' This call sits outside the step tests, so the bar moves by the same number of
            ' increments whatever the starting version.
            MainMenu.ProgressBar_Incrementa()
            ' Step 104 renames tariff service codes for this archive, keeps a single VI tariff and
            ' moves four selection-criteria rows to new row numbers.
            If _versione < 104 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                ' V is renamed to VI before the duplicate check below, so rows that were V take
                ' part in it and can be deleted as duplicates.
                strSql = "UPDATE a_Tariffe SET"
                strSql &= " Prestazione = 'VI', Tipo = 'Visita'"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Prestazione = 'V'"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
                ' VC becomes VA; unlike the V rename, this statement leaves Tipo unchanged.
                strSql = "UPDATE a_Tariffe SET"
                strSql &= " Prestazione = 'VA'"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Prestazione = 'VC'"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
                ' S rows keep their code and only receive the Tipo label.
                strSql = "UPDATE a_Tariffe SET"
                strSql &= " Tipo = 'Sopralluogo'"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Prestazione = 'S'"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' cancello eventuali "visite medico" doppie
                ' memorizzo il codice del primo modulo trovato e cancello tutti gli altri
                strSql = "SELECT MIN(Codice) FROM a_Tariffe"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Prestazione = 'VI'"
                ' MIN over no matching rows yields NULL, which comes back as DBNull and skips the
                ' delete. For example, VI rows with codes 4 and 9 give 4, and the DELETE removes
                ' only the row with code 9.
                valore = _db.QueryScalar(strSql)
                If Not (valore Is DBNull.Value Or valore Is Nothing) Then
                    codice = CInt(valore.ToString)
                    ' A minimum of zero or less leaves every VI row in place.
                    If codice > 0 Then
                        strSql = "DELETE FROM a_Tariffe"
                        strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                        strSql &= " AND Prestazione = 'VI'"
                        strSql &= " AND Codice <> " & codice.ToString
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If
                    End If
                End If

                ' Rows 910, 911, 920 and 921 move to 1005 through 1008. No target value is the
                ' source of another statement, so these four updates do not interfere with one
                ' another.
                strSql = "UPDATE a_SelezioneCriteri SET"
                strSql &= " Riga = 1005"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Riga = 910"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
                strSql = "UPDATE a_SelezioneCriteri SET"
                strSql &= " Riga = 1006"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Riga = 911"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
                strSql = "UPDATE a_SelezioneCriteri SET"
                strSql &= " Riga = 1007"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Riga = 920"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
                strSql = "UPDATE a_SelezioneCriteri SET"
                strSql &= " Riga = 1008"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND Riga = 921"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "104")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 105 collapses the judgement type codes in a_Lav_Giudizi into a smaller set of
            ' values for this archive.
            If _versione < 105 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                ' Order matters here: no statement's target value is among the source values of
                ' any later statement, so each row is remapped at most once. For example, a row
                ' holding 5 becomes 3 in the second update and is not touched again. Running the
                ' 4–9 update before the 2,3 update would instead turn it into 1.
                strSql = "UPDATE a_Lav_Giudizi SET"
                strSql &= " RI_TipoGiudizio = 1"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND RI_TipoGiudizio IN (2, 3)"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                strSql = "UPDATE a_Lav_Giudizi SET"
                strSql &= " RI_TipoGiudizio = 3"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND RI_TipoGiudizio IN (4, 5, 6, 7, 8, 9)"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                strSql = "UPDATE a_Lav_Giudizi SET"
                strSql &= " RI_TipoGiudizio = 4"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND RI_TipoGiudizio IN (10, 11, 12)"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                strSql = "UPDATE a_Lav_Giudizi SET"
                strSql &= " RI_TipoGiudizio = 2"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND RI_TipoGiudizio IN (13, 14, 15)"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' Source 16 maps to 6 and 17 to 5. Neither 6 nor 5 is selected afterwards, so both
                ' results stay as written.
                strSql = "UPDATE a_Lav_Giudizi SET"
                strSql &= " RI_TipoGiudizio = 6"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND RI_TipoGiudizio = 16"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                strSql = "UPDATE a_Lav_Giudizi SET"
                strSql &= " RI_TipoGiudizio = 5"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND RI_TipoGiudizio = 17"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "105")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 106 loads every company record, copies RSPP into datoreLav_nome, fills the
            ' other employer fields and RSPP with "@@@@@" and the birth date with 1/1/1900, and
            ' saves each record back.
            If _versione < 106 Then
                Dim elencoLav As New List(Of Integer)
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                elencoLav = GetElencoCodici("ElencoRec_ditte", 0, #1/1/1900#, #1/1/1900#, "", False)
                ' The loop variable is the method-level codice, so after the loop it holds the
                ' last company code processed.
                For Each codice In elencoLav
                    Dim recDitta As New Record_Ditte
                    recDitta = Table_Ditte_Get(codice, True)
                    ' provvisoriamente i DL viene memorizzato nei dati del datore lavoro
                    recDitta.datoreLav_nome = recDitta.RSPP
                    ' RSPP has already been copied into datoreLav_nome on the line above; that
                    ' copy must come before RSPP is overwritten further down.
                    recDitta.datoreLav_indirizzo = "@@@@@"
                    recDitta.datoreLav_qualifica = "@@@@@"
                    recDitta.datoreLav_natoIl = #1/1/1900#
                    recDitta.datoreLav_natoA = "@@@@@"
                    recDitta.RSPP = "@@@@@"
                    recFile = Table_Ditte_Update(recDitta, False)
                    ' One failed save rolls back everything done so far in this run, including
                    ' earlier steps, and leaves the remaining companies untouched.
                    If recFile < 0 Then
                        _db.TransRollBack()
                        Return False
                    End If
                Next

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "106")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            ' Step 107 widens Nome to 50 characters in a_Lav and a_Lav_Anagrafica; no progress
            ' increment comes before it. Its data part, which merges prescriptions into
            ' conditions, runs in a separate block after step 110.
            If _versione < 107 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                ' Only MsAccess and SqlServer have branches. Any other _tipoArchivio skips the
                ' schema change but still stores the version number.
                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Lav"
                        strSql &= " ALTER COLUMN Nome Text(50)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If
                        strSql = "ALTER TABLE a_Lav_Anagrafica"
                        strSql &= " ALTER COLUMN Nome Text(50)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Lav"
                        strSql &= " ALTER COLUMN Nome nvarchar(50)"
                        ' On SqlServer a result of -1 is accepted and only lower values abort,
                        ' while the MsAccess branch aborts on any negative result; every SqlServer
                        ' schema change below uses the same test.
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                        strSql = "ALTER TABLE a_Lav_Anagrafica"
                        strSql &= " ALTER COLUMN Nome nvarchar(50)"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                End Select

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "107")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 108 adds Segnalato and CodiceMP to a_Lav_Infortuni and marks this archive's
            ' existing rows with N. On MsAccess it also creates a_Allegati_Link, which step 111
            ' creates for SqlServer.
            If _versione < 108 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        ' The table is keyed on (Archivio, Codice), like the other tables created
                        ' in this method.
                        strSql = "CREATE TABLE a_Allegati_Link"
                        strSql &= " (Archivio Double NOT NULL,"
                        strSql &= " Codice Double NOT NULL,"
                        strSql &= " TipoOrig Text (1),"
                        strSql &= " CodiceOrig Double,"
                        strSql &= " TipoDest Text (1),"
                        strSql &= " CodiceDest Double,"
                        strSql &= " PRIMARY KEY(Archivio, Codice))"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_Infortuni"
                        strSql &= " ADD COLUMN Segnalato Text(1),"
                        strSql &= " CodiceMP Text(20)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Lav_Infortuni"
                        strSql &= " ADD [Segnalato] [nvarchar](1) NULL,"
                        strSql &= " [CodiceMP] [nvarchar](20) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                End Select

                ' This update must follow the ADD above, because the column does not exist before
                ' it. It runs for both database types.
                strSql = "UPDATE a_Lav_Infortuni SET"
                strSql &= " Segnalato = 'N'"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "108")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 109 clears D_82 and D_83 on this archive's zoom rows with TipoZoom 3, without
            ' any schema change.
            If _versione < 109 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                strSql = "UPDATE a_Lav_Esami_Zoom SET"
                strSql &= " D_82 = Null, D_83 = Null"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                strSql &= " AND TipoZoom = 3"
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "109")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 110 adds the Semafori string and five descriptions to a_Lav, two category
            ' strings to a_Lav_Giudizi and Titoli to a_Lav_Vaccinazioni, then fills the new
            ' strings for this archive's existing rows.
            If _versione < 110 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Lav"
                        strSql &= " ADD COLUMN Semafori Text(100),"
                        strSql &= " SemaforoDesc_1 Text(25),"
                        strSql &= " SemaforoDesc_2 Text(25),"
                        strSql &= " SemaforoDesc_3 Text(25),"
                        strSql &= " SemaforoDesc_4 Text(25),"
                        strSql &= " SemaforoDesc_5 Text(25)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_Giudizi"
                        strSql &= " ADD COLUMN Mans_Limitazioni_Cat Text(100),"
                        strSql &= " Mans_Prescrizioni_Cat Text(100)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_Vaccinazioni"
                        strSql &= " ADD Titoli Text(100)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Lav"
                        strSql &= " ADD [Semafori] [nvarchar](100) NULL,"
                        strSql &= " [SemaforoDesc_1] [nvarchar](25) NULL,"
                        strSql &= " [SemaforoDesc_2] [nvarchar](25) NULL,"
                        strSql &= " [SemaforoDesc_3] [nvarchar](25) NULL,"
                        strSql &= " [SemaforoDesc_4] [nvarchar](25) NULL,"
                        strSql &= " [SemaforoDesc_5] [nvarchar](25) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                        strSql = "ALTER TABLE a_Lav_Giudizi"
                        strSql &= " ADD [Mans_Limitazioni_Cat] [nvarchar](100) NULL,"
                        strSql &= " [Mans_Prescrizioni_Cat] [nvarchar](100) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_Vaccinazioni"
                        strSql &= " ADD [Titoli] [nvarchar](100) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                End Select

                ' One hundred "0" characters match the 100-character width declared for Semafori,
                ' so every existing worker row gets a full-length value.
                Dim allZeri As String = New String("0"c, 100)
                strSql = "UPDATE a_Lav SET"
                strSql &= " Semafori = '" & allZeri & "'"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' Both category columns get 100 "N" characters, which is again the full declared
                ' width.
                Dim allN As String = New String("N"c, 100)
                strSql = "UPDATE a_Lav_Giudizi SET"
                strSql &= " Mans_Limitazioni_Cat = '" & allN & "',"
                strSql &= " Mans_Prescrizioni_Cat = '" & allN & "'"
                strSql &= " WHERE Archivio = " & _indiceArchivio.ToString
                If _db.EseguiComando(strSql) < 0 Then
                    _db.TransRollBack()
                    Return False
                End If

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "110")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Second part of step 107, run after step 110 in the same transaction: for every
            ' judgement record, the prescriptions are merged into the conditions and then blanked.
            ' This block has no ParamSave call of its own; the stored version comes from the other
            ' steps of the run.
            If _versione < 107 Then
                Dim elenco As New List(Of Integer)
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                ' The list lookups in this method all pass 0, two 1/1/1900 dates, an empty string
                ' and False, and differ only in the list name.
                elenco = GetElencoCodici("ElencoRec_lav_giudizi", 0, #1/1/1900#, #1/1/1900#, "", False)
                For Each codice In elenco
                    Dim recLavGiud As New Record_Lav_Giudizi
                    recLavGiud = Table_LavGiudizi_Get(codice, True)
                    Dim strPresc As String = recLavGiud.riCondizioni
                    ' "@@@@@" is treated as an empty field. For example, conditions "A" with
                    ' prescriptions "B" become "A", CRLF, "B"; conditions "@@@@@" with
                    ' prescriptions "B" become "B"; prescriptions "@@@@@" leave the conditions as
                    ' they were.
                    If recLavGiud.riPrescrizioni <> "@@@@@" Then
                        If strPresc <> "@@@@@" Then
                            strPresc &= vbCrLf & recLavGiud.riPrescrizioni
                        Else
                            strPresc = recLavGiud.riPrescrizioni
                        End If
                    End If

                    recLavGiud.riCondizioni = strPresc
                    ' Prescriptions are set to "@@@@@" in every case, so their text now lives only
                    ' in riCondizioni.
                    recLavGiud.riPrescrizioni = "@@@@@"

                    recFile = Table_LavGiudizi_Update(recLavGiud, False)

                    If recFile < 0 Then
                        _db.TransRollBack()
                        Return False
                    End If
                Next
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 111 creates a_Allegati_Link only on SqlServer; the MsAccess branch does
            ' nothing, since step 108 creates the table there. It then sets element 16 of each
            ' worker's semaforo to "0".
            If _versione < 111 Then
                Dim elencoLav As New List(Of Integer)
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "CREATE TABLE [a_Allegati_Link]("
                        strSql &= " [Archivio] [float] NOT NULL,"
                        strSql &= " [Codice] [float] NOT NULL,"
                        strSql &= " [TipoOrig] [nvarchar](1) NULL,"
                        ' Unlike the MsAccess table from step 108, this definition declares
                        ' CodiceOrig and CodiceDest NOT NULL.
                        strSql &= " [CodiceOrig] [float] NOT NULL,"
                        strSql &= " [TipoDest] [nvarchar](1) NULL,"
                        strSql &= " [CodiceDest] [float] NOT NULL,"
                        strSql &= " CONSTRAINT [a_Allegati_Link$PrimaryKey] PRIMARY KEY CLUSTERED "
                        strSql &= " ([Archivio] ASC, [Codice] ASC)"
                        strSql &= " )"

                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                End Select

                ' Each worker record is loaded, changed and saved back one by one inside the open
                ' transaction. CStr(0) stores the text "0".
                elencoLav = GetElencoCodici("ElencoRec_lav", 0, #1/1/1900#, #1/1/1900#, "", False)
                For Each codice In elencoLav
                    Dim recLav As New Record_Lav
                    recLav = Table_Lav_Get(codice, True)
                    recLav.semaforo(16) = CStr(0)
                    recFile = Table_Lav_Update(recLav, False)
                    ' A single failed worker save undoes all earlier steps of this run as well.
                    If recFile < 0 Then
                        _db.TransRollBack()
                        Return False
                    End If
                Next

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "111")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 112 adds a 3-character CodClass column to a_Ditte.
            If _versione < 112 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ADD CodClass Text(3)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ADD [CodClass] [nvarchar](3) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                End Select

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "112")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 113 adds the two 30-character email columns S_Email and UL_Email to a_Ditte.
            If _versione < 113 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ADD S_Email Text(30),"
                        strSql &= " UL_Email Text(30)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ADD [S_Email] [nvarchar](30) NULL,"
                        strSql &= " [UL_Email] [nvarchar](30) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                End Select

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "113")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 114 changes no data. It opens the transaction if needed and only stores version
            ' 114.
            If _versione < 114 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "114")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 115 adds three one-character columns to a_Rischi.
            If _versione < 115 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Rischi"
                        strSql &= " ADD Posturale Text(1),"
                        strSql &= " Mutageno Text(1),"
                        strSql &= " Biologico Text(1)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Rischi"
                        strSql &= " ADD [Posturale] [nvarchar](1) NULL,"
                        strSql &= " [Mutageno] [nvarchar](1) NULL,"
                        strSql &= " [Biologico] [nvarchar](1) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                End Select

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "115")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 116 widens UL_ASL in a_Ditte to 25 characters.
            If _versione < 116 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ALTER COLUMN UL_ASL Text(25)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ALTER COLUMN UL_ASL nvarchar(25)"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                End Select

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "116")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 117 adds Ipertensione, TerapiaIpertensione and RaccordoAnamn to a_Lav_Visite,
            ' widens Terapia1 and Terapia2 to 200, and adds DataComunicazione and two a_Ditte
            ' columns. It then moves every non-empty AltriSintomi value into RaccordoAnamn.
            If _versione < 117 Then
                Dim elenco As New List(Of altriSintomi_OLD)
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                ' altri sintomi VECCHIO va in anamnesi RACCORDO
                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Lav_Visite"
                        strSql &= " ADD Ipertensione Text(1),"
                        strSql &= " TerapiaIpertensione Text(1),"
                        strSql &= " RaccordoAnamn LongText"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_AnamPatRem"
                        strSql &= " ALTER COLUMN Terapia1 Text(200)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_AnamPatRem"
                        strSql &= " ALTER COLUMN Terapia2 Text(200)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_AnamPatRem"
                        strSql &= " ADD DataComunicazione Datetime"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ADD U_PEC Text(30),"
                        strSql &= " U_CodDest Text(20)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Lav_Visite"
                        strSql &= " ADD [Ipertensione] [nvarchar](1) NULL,"
                        strSql &= " [TerapiaIpertensione] [nvarchar](1) NULL,"
                        strSql &= " [RaccordoAnamn] [nvarchar](max) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_AnamPatRem"
                        strSql &= " ALTER COLUMN Terapia1 nvarchar(200)"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_AnamPatRem"
                        strSql &= " ALTER COLUMN Terapia2 nvarchar(200)"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Lav_AnamPatRem"
                        strSql &= " ADD [DataComunicazione] [datetime] NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If

                        strSql = "ALTER TABLE a_Ditte"
                        strSql &= " ADD [U_PEC] [nvarchar](30) NULL,"
                        strSql &= " [U_CodDest] [nvarchar](20) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                End Select

                ' elenco is new in this block, so Clear only confirms it starts empty before rows
                ' are added.
                elenco.Clear()
                ' The SELECT has no Archivio filter, so it covers the visits of every archive in
                ' the table; the UPDATE below uses each row's own Archivio and Codice.
                strSql = "SELECT Archivio, Codice, AltriSintomi FROM a_Lav_Visite"
                strSql &= " WHERE (AltriSintomi Is Not Null) AND (AltriSintomi <> '')"
                cur = _db.Query(strSql)
                Dim rec As altriSintomi_OLD
                ' All rows are read into the list before any UPDATE runs, so the cursor is read to
                ' the end before the table it reads is modified.
                Do Until cur.Eof
                    ' Archivio and Codice are converted with CInt, so the UPDATE keys are written
                    ' as whole numbers.
                    rec.codiceArchivio = CInt(cur.Campi("Archivio").Valore)
                    rec.codiceVisita = CInt(cur.Campi("Codice").Valore)
                    rec.altriSintomi = CStr(cur.Campi("AltriSintomi").Valore)

                    elenco.Add(rec)

                    cur.MoveNext()
                Loop

                ' For each collected visit, AltriSintomi is set to Null and the old text, after
                ' passing through TogliApici, is written into RaccordoAnamn as a quoted SQL
                ' literal.
                For Each elem As altriSintomi_OLD In elenco
                    strSql = "UPDATE a_Lav_Visite SET"
                    strSql &= " AltriSintomi = Null,"
                    strSql &= " RaccordoAnamn = '" & TogliApici(elem.altriSintomi) & "'"
                    strSql &= " WHERE Archivio = " & elem.codiceArchivio.ToString
                    strSql &= " AND Codice = " & elem.codiceVisita.ToString
                    ' The RaccordoAnamn column this writes to is added earlier in the same step,
                    ' so the move must stay after the schema change.
                    If _db.EseguiComando(strSql) < 0 Then
                        _db.TransRollBack()
                        Return False
                    End If
                Next

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "117")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 118 creates a_Lav_DiarioAssist, keyed on (Archivio, Codice) with Lavoratore
            ' required, using each database's own column types.
            If _versione < 118 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        ' tabella diario assistenza
                        strSql = "CREATE TABLE a_Lav_DiarioAssist"
                        strSql &= " (Archivio Double NOT NULL,"
                        strSql &= " Codice Double NOT NULL,"
                        strSql &= " Lavoratore Double NOT NULL,"
                        strSql &= " Data DateTime,"
                        strSql &= " Autore Text (30),"
                        strSql &= " Testo LongText,"
                        strSql &= " Attivo Text (1),"
                        strSql &= " LastMod_Data DateTime,"
                        strSql &= " LastMod_User Text (16),"
                        strSql &= " PRIMARY KEY(Archivio, Codice))"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If

                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "CREATE TABLE [a_Lav_DiarioAssist]("
                        strSql &= " [Archivio] [float] NOT NULL,"
                        strSql &= " [Codice] [float] NOT NULL,"
                        strSql &= " [Lavoratore] [float] NOT NULL,"
                        strSql &= " [Data] [datetime] NULL,"
                        strSql &= " [Autore] [nvarchar](30) NULL,"
                        strSql &= " [Testo] [nvarchar](max) NULL,"
                        strSql &= " [Attivo] [nvarchar](1) NULL,"
                        strSql &= " [LastMod_Data] [datetime] NULL,"
                        strSql &= " [LastMod_User] [nvarchar](16) NULL,"
                        strSql &= " CONSTRAINT [a_Lav_DiarioAssist$PrimaryKey] PRIMARY KEY CLUSTERED "
                        strSql &= " ([Archivio] ASC, [Codice] ASC)"
                        strSql &= " )"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                End Select

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "118")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Step 119 adds Postazione, Responsabile and Email to a_Lav_AnamLav.
            If _versione < 119 Then
                If Not InTrans Then
                    _db.TransBegin(False)
                    InTrans = True
                End If

                Select Case _tipoArchivio
                    Case DataAccess.Database.DbType.MsAccess
                        strSql = "ALTER TABLE a_Lav_AnamLav"
                        strSql &= " ADD Postazione Text(200),"
                        strSql &= " Responsabile Text(200),"
                        strSql &= " Email Text(30)"
                        If _db.EseguiComando(strSql) < 0 Then
                            _db.TransRollBack()
                            Return False
                        End If


                    Case DataAccess.Database.DbType.SqlServer
                        strSql = "ALTER TABLE a_Lav_AnamLav"
                        strSql &= " ADD [Postazione] [nvarchar](200) NULL,"
                        strSql &= " [Responsabile] [nvarchar](200) NULL,"
                        strSql &= " [Email] [nvarchar](30) NULL"
                        If _db.EseguiComando(strSql) < -1 Then
                            _db.TransRollBack()
                            Return False
                        End If
                End Select

                ' memorizzo il numero dell'ultima versione aggiornata
                recFile = ParamSave(1, "119")
                If recFile < 0 Then
                    _db.TransRollBack()
                    Return False
                End If
            End If

            ' This final increment runs even when no step applied.
            MainMenu.ProgressBar_Incrementa()
            ' The commit happens only here, after every applicable step has succeeded. When
            ' _versione is already 119 or higher, no transaction was opened, nothing is committed
            ' and the method still returns True.
            If InTrans Then
                _db.TransCommit()
                InTrans = False
            End If

            Return True

        Catch ex As Exception
            ' Any exception is reported through ExceptionMessage, and the open transaction is
            ' rolled back, so the archive keeps its starting version.
            ExceptionMessage(ex)
            If InTrans Then _db.TransRollBack()
            Return False
        End Try

    End Function
#End Region

End Class
