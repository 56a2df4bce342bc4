' Builds the DataTable behind one list, lookup or report, chosen by the tipo key, and scopes its
' SQL to the current archive through _indiceArchivio. Each branch does one of two things. It may
' fill a hand-built table row by row from cursors, lookups or calendar arithmetic. Or it may take
' the table _db.GetDataTable returns for a composed SQL string, often rewriting codes into
' descriptions with GetAttributo afterwards. Text shown to users comes from
' FunzioniLoc.systemDB.VociLingua and VociLinguaElenco, while filtro, filtroCod and dataInizio
' mean different things per branch. Any exception is handled once at the end: the last cursor
' opened is closed, the error is reported and the table built so far is returned.
Imports GestioneDB
Partial Public Class DbArchivio
    Inherits System.Object

    ''' <summary>
    ''' Returns the table for tipo; an unrecognised tipo matches no Case and returns an empty
    ''' DataTable with no columns. filtro is a name prefix in ElencoDitte and ElencoLavoratori, and
    ''' a numeric ditta or lavoratore code read through Val in the detail lists. It is a year or
    ''' year-plus-month string in ProgrAnno and ProgrGruppi, and a level selector in
    ''' listaPossibiliPadri. filtroCod is a Ditta code or a Livello. dataInizio only matters to
    ''' LogModifiche, and only when it differs from its #1/1/1900# default.
    ''' </summary>
    Public Function GetDataTable(ByVal tipo As String, Optional ByVal filtro As String = "", Optional ByVal filtroCod As Integer = 0, Optional ByVal dataInizio As Date = #1/1/1900#) As DataTable
        ' Hand-built branches add columns to this instance. Branches that call _db.GetDataTable
        ' replace it outright, so they get whatever columns their SELECT produces.
        Dim dt As New DataTable
        ' Holds the raw a_StampaTes rows that the print-list branches read and copy, with
        ' converted types, into dt.
        Dim dt2 As New DataTable
        ' Each cursor branch stores its cursor here right after _db.Query, so the Catch block can
        ' close the most recent one if a row fails mid-loop. It stays Nothing in branches that use
        ' only GetDataTable or no database at all.
        Dim recAperto As DataAccess.cursore = Nothing
        Try
            Select Case tipo
                Case "ElencoINT"
                    Dim listaFile As New List(Of Record_File)
                    Dim r As DataRow, cod As Integer
                    Dim nome As String
                    Dim recFile As Record_File

                    dt.Columns.Add("Codice", Type.GetType("System.String"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    ' The INT entries come from Table_File_Get; the list itself is not filtered
                    ' here, only the names looked up for it.
                    listaFile = Table_File_Get("", "INT", 1, "@@@@@", "@@@@@")
                    For Each recFile In listaFile
                        cod = 0 : nome = ""
                        cod = recFile.codice
                        ' The localized print name is looked up per code, and an empty result
                        ' means no translation exists for that code.
                        nome = FunzioniLoc.systemDB.VociLinguaElenco("NomeStampa", cod)
                        ' Codes without a print name are skipped entirely, so the table can have
                        ' fewer rows than listaFile; an empty list yields a table with headers and
                        ' no rows.
                        If nome <> "" Then
                            r = dt.NewRow
                            ' Codice is declared as a String column, so the numeric codice is
                            ' stored as text here.
                            r.Item("Codice") = recFile.codice
                            r.Item("Descrizione") = nome
                            dt.Rows.Add(r)
                        End If
                    Next
                Case "ElencoNDN"
                    Dim r As DataRow, num As Integer
                    Dim recVE As New Record_Lav_Visite_Esami

                    dt.Columns.Add("Rif1", Type.GetType("System.String"))         ' tipoRecord
                    dt.Columns.Add("Rif2", Type.GetType("System.String"))         ' "num" in forma stringa
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    ' --------------------------
                    ' tipi esame e visita medica
                    ' --------------------------
                    num = 1
                    ' Do…Loop While tests after the body, so num takes each value 1 through 23
                    ' exactly once, and the single recVE instance is reused on every pass.
                    Do
                        ' Reset(True, num) re-initialises recVE for slot num before its obsoleto,
                        ' tipo and nome fields are read on the next line.
                        recVE.Reset(True, num)
                        ' Only non-obsolete entries whose tipo is "E" become rows, so the number
                        ' of APP rows varies between 0 and 23.
                        If recVE.obsoleto = False And recVE.tipo = "E" Then
                            r = dt.NewRow
                            r.Item("Descrizione") = recVE.nome
                            ' Rif1 and Rif2 together identify a row for the caller: "APP" plus the
                            ' slot number here, "ANAM" plus 1 to 5 below, both stored as text.
                            r.Item("Rif1") = "APP"
                            r.Item("Rif2") = num.ToString
                            dt.Rows.Add(r)
                        End If
                        num = num + 1
                    Loop While num <= 23
                    ' ----------------------------
                    ' dati anamnesi
                    ' ----------------------------
                    num = 1
                    ' Unlike the first block, all five anamnesi rows are always added, even when
                    ' VociLinguaElenco returns an empty label for one of them.
                    Do
                        r = dt.NewRow
                        r.Item("Descrizione") = FunzioniLoc.systemDB.VociLinguaElenco("NDN_anamnesi", num)
                        r.Item("Rif1") = "ANAM"
                        r.Item("Rif2") = num.ToString
                        dt.Rows.Add(r)
                        num = num + 1
                    Loop While num <= 5
                Case "ElencoTXT"
                    Dim listaFile As New List(Of Record_File)
                    Dim r As DataRow
                    Dim recFile As Record_File

                    dt.Columns.Add("Codice", Type.GetType("System.String"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    ' The TXT entries are fetched with their own Table_File_Get arguments; each
                    ' returned record becomes exactly one row.
                    listaFile = Table_File_Get("", "TXT", -99, "@@@@@", "@@@@@")
                    For Each recFile In listaFile
                        r = dt.NewRow
                        r.Item("Codice") = recFile.codice
                        ' Descrizione repeats the code, so a control bound to either column shows
                        ' the same text.
                        r.Item("Descrizione") = recFile.codice
                        dt.Rows.Add(r)
                    Next
                Case "ElencoTariffe"
                    Dim rec As DataAccess.cursore
                    Dim r As DataRow, sql As String
                    Dim codDitta As Integer, descrDitta As String, anno As String, tipoLav As String
                    Dim descr As String

                    ' Codice is Int32 and Tariffa Single; the other columns hold display text,
                    ' including "-" placeholders, so they cannot be sorted numerically.
                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("DittaReparto", Type.GetType("System.String"))
                    dt.Columns.Add("Anno", Type.GetType("System.String"))
                    dt.Columns.Add("Tipo", Type.GetType("System.String"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    dt.Columns.Add("Tariffa", Type.GetType("System.Single"))
                    sql = "SELECT * FROM a_Tariffe"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' Without the modulo_1 permission, only the generic tariffs with Anno = 0 and
                    ' Ditta = 0 are listed; with it, every tariff of the archive is listed.
                    If VersioniCustom.CustPermesso("modulo_1") = False Then
                        sql = sql & " AND Anno = 0"
                        sql = sql & " AND Ditta = 0"
                    End If
                    ' Ordering by Anno then Ditta puts the generic rows (Anno 0, Ditta 0) first
                    ' within the query result.
                    sql = sql & " ORDER BY Anno, Ditta, Tipo"
                    rec = _db.Query(sql)
                    ' Recorded so the Catch block can close this cursor if a conversion or lookup
                    ' throws inside the loop.
                    recAperto = rec
                    Do While Not rec.Eof
                        ' Defaults are reset on every row so that values from the previous tariff
                        ' never leak into the next one.
                        codDitta = 0 : descrDitta = "-" : anno = "" : tipoLav = "" : descr = ""
                        codDitta = rec.Campi("Ditta").Valore
                        ' Ditta 0 means a tariff not tied to a ditta, and it keeps the "-"
                        ' placeholder; any other code is resolved to its ditta/reparto name.
                        If codDitta <> 0 Then
                            descrDitta = GetAttributo("D_nomeDittaReparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                        End If
                        anno = rec.Campi("Anno").Valore.ToString
                        ' An Anno of 0 is shown as "-". For example, a generic tariff with Anno 0
                        ' and Ditta 0 displays "-" in both columns.
                        If anno = "0" Then anno = "-"
                        ' Prestazione selects the label: E and VA also show the Tipo field as
                        ' description, while VI and S show "-". Any other value leaves both Tipo
                        ' and Descrizione as empty strings.
                        Select Case rec.Campi("Prestazione").Valore.ToString
                            Case "E"
                                tipoLav = FunzioniLoc.systemDB.VociLingua(9999, "Esame")
                                descr = rec.Campi("Tipo").Valore.ToString
                            Case "VA"
                                tipoLav = FunzioniLoc.systemDB.VociLingua(9999, "Vaccinazione")
                                descr = rec.Campi("Tipo").Valore.ToString
                            Case "VI"
                                tipoLav = FunzioniLoc.systemDB.VociLingua(9999, "Visita medica")
                                descr = "-"
                            Case "S"
                                tipoLav = FunzioniLoc.systemDB.VociLingua(9999, "Sopralluogo")
                                descr = "-"
                        End Select
                        r = dt.NewRow
                        r.Item("Codice") = CInt(rec.Campi("Codice").Valore)
                        r.Item("DittaReparto") = descrDitta
                        r.Item("Anno") = anno
                        r.Item("Tipo") = tipoLav
                        r.Item("Descrizione") = descr
                        ' CSng converts the stored amount to the Single column type; a value that
                        ' cannot be converted raises an error and ends in the Catch block.
                        r.Item("Tariffa") = CSng(rec.Campi("Tariffa").Valore)
                        dt.Rows.Add(r)
                        rec.MoveNext()
                    Loop
                    ' Closing here on the normal path frees the cursor; the Catch block only
                    ' handles the case where the loop throws first.
                    rec.Chiudi()

                Case "ListatCriteriSelezioneSel"
                    Dim rec As DataAccess.cursore
                    Dim r As DataRow, sql As String
                    Dim cod As Integer

                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))

                    ' A fixed Codice 0 row labelled "< nessuno >" always comes first, so callers
                    ' can offer a choice of no criteria set.
                    r = dt.NewRow
                    r.Item("Codice") = 0
                    r.Item("Descrizione") = FunzioniLoc.systemDB.VociLingua(9999, "< nessuno >")
                    dt.Rows.Add(r)
                    ' DISTINCT is needed because a_SelezioneCriteri may hold several rows per set
                    ' code, and only one entry per set is wanted.
                    sql = "SELECT DISTINCT Codice FROM a_SelezioneCriteri"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " ORDER BY Codice"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        cod = 0
                        cod = rec.Campi("Codice").Valore
                        r = dt.NewRow
                        r.Item("Codice") = cod
                        ' The label is the localized word "Set" followed by the number, so code 3
                        ' is shown as "Set 3" in the current language.
                        r.Item("Descrizione") = FunzioniLoc.systemDB.VociLingua(9999, "Set") & " " & cod.ToString
                        dt.Rows.Add(r)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "LogModifiche"
                    Dim rec As DataAccess.cursore
                    Dim sql As String, r As DataRow
                    Dim logDitta As FunzioniLoc.Record_Log, listaLog As New List(Of FunzioniLoc.Record_Log)
                    Dim logDittaAll As FunzioniLoc.Record_Log, logDittaGruppi As FunzioniLoc.Record_Log
                    Dim logDittaMans As FunzioniLoc.Record_Log, logDittaNote As FunzioniLoc.Record_Log
                    Dim logDittaSopr As FunzioniLoc.Record_Log, logLavAccRich As FunzioniLoc.Record_Log
                    Dim logLavAll As FunzioniLoc.Record_Log, logLavAnag As FunzioniLoc.Record_Log
                    Dim logLavAnamFam As FunzioniLoc.Record_Log, logLavAnamFis As FunzioniLoc.Record_Log
                    Dim logLavAnamLav As FunzioniLoc.Record_Log, logLavAnamPat As FunzioniLoc.Record_Log
                    Dim logLavDiarAss As FunzioniLoc.Record_Log, logLavEsami As FunzioniLoc.Record_Log
                    Dim logLavGiudizi As FunzioniLoc.Record_Log, logLavInf As FunzioniLoc.Record_Log
                    Dim logLavNote As FunzioniLoc.Record_Log, logLavVacc As FunzioniLoc.Record_Log
                    Dim logLavVisite As FunzioniLoc.Record_Log

                    ' The codes actually written are "D", "D_A", "D_G", "D_M", "D_N" and "D_S" for
                    ' ditta-side tables, and "L_AR", "L_A", "L_AN", "L_AFA", "L_AFI", "L_AL",
                    ' "L_AP", "L_DA", "L_E", "L_G", "L_I", "L_N", "L_VA" and "L_VI" for
                    ' lavoratore-side tables.
                    dt.Columns.Add("TipoRecord", Type.GetType("System.String"))           ' 'L', 'D', 'F', 'A', 'T', 'E'
                    dt.Columns.Add("CodiceRecord", Type.GetType("System.Int32"))
                    dt.Columns.Add("CodiceDitta", Type.GetType("System.Int32"))
                    dt.Columns.Add("DittaReparto", Type.GetType("System.String"))
                    dt.Columns.Add("CodiceLav", Type.GetType("System.Int32"))
                    dt.Columns.Add("Nome", Type.GetType("System.String"))
                    dt.Columns.Add("Tipo", Type.GetType("System.String"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    dt.Columns.Add("DataMod", Type.GetType("System.DateTime"))
                    dt.Columns.Add("UserMod", Type.GetType("System.String"))

                    ' ---------------------------
                    ' DITTA/REPARTO - Anagrafica
                    ' ---------------------------
                    sql = "SELECT Codice, RagSoc, LastMod_Data, LastMod_User"
                    ' Every section below follows the same pattern: select from one table of the
                    ' archive, keep only rows with Attivo = 'S', order by LastMod_Data and Codice
                    ' descending, and turn each row into a Record_Log in listaLog.
                    sql = sql & " FROM a_Ditte"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' The #1/1/1900# default means no date limit; any other dataInizio keeps only
                    ' rows modified on or after that date, formatted for SQL by _db.ScriviData.
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        ' The record is cleared and Reset before each row so that fields absent
                        ' from this table, such as codLav or descrizione, do not keep values from
                        ' the previous row.
                        logDitta = Nothing : logDitta.Reset(True)
                        logDitta.tipoRecord = "D" : logDitta.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Anagrafica ditta")
                        ' Nullable columns are read only when not null; otherwise the field keeps
                        ' the value Reset gave it, which the output loop checks against.
                        If rec.Campi("RagSoc").IsNull = False Then logDitta.descrizione = rec.Campi("RagSoc").Valore.ToString
                        ' For the ditta's own record, the record code and the ditta code are the
                        ' same value, so the output row can resolve the ditta name from codDitta.
                        logDitta.codiceRecord = rec.Campi("Codice").Valore
                        logDitta.codDitta = rec.Campi("Codice").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logDitta.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logDitta.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logDitta)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' ---------------------------------
                    ' DITTA/REPARTO - Allegati Anagrafici
                    ' ---------------------------------
                    sql = "SELECT Codice, Ditta, Descrizione, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Ditte_Allegati"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logDittaAll = Nothing : logDittaAll.Reset(True)
                        ' Attachment entries use their Descrizione as text and the owning Ditta
                        ' code, so the output row shows the attachment under its ditta.
                        logDittaAll.tipoRecord = "D_A" : logDittaAll.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Allegato ditta")
                        If rec.Campi("Descrizione").IsNull = False Then logDittaAll.descrizione = rec.Campi("Descrizione").Valore.ToString
                        logDittaAll.codiceRecord = rec.Campi("Codice").Valore
                        logDittaAll.codDitta = rec.Campi("Ditta").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logDittaAll.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logDittaAll.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logDittaAll)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' ---------------------------------
                    ' DITTA/REPARTO - Gruppi di lavoro
                    ' ---------------------------------
                    If VersioniCustom.CustPermesso("gruppiLav") Then
                        ' This section runs only with the gruppiLav permission; without it, no
                        ' "D_G" entries appear and the query on a_Ditte_Gruppi is never issued.
                        sql = "SELECT Codice, Ditta, Gruppo, LastMod_Data, LastMod_User"
                        sql = sql & " FROM a_Ditte_Gruppi"
                        sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                        If dataInizio <> #1/1/1900# Then
                            sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                        End If
                        sql = sql & " AND Attivo = 'S'"
                        sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                        rec = _db.Query(sql)
                        recAperto = rec
                        Do While Not rec.Eof
                            logDittaGruppi = Nothing : logDittaGruppi.Reset(True)
                            logDittaGruppi.tipoRecord = "D_G" : logDittaGruppi.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Gruppo")
                            If rec.Campi("Gruppo").IsNull = False Then logDittaGruppi.descrizione = rec.Campi("Gruppo").Valore.ToString
                            logDittaGruppi.codiceRecord = rec.Campi("Codice").Valore
                            logDittaGruppi.codDitta = rec.Campi("Ditta").Valore
                            If rec.Campi("LastMod_Data").IsNull = False Then logDittaGruppi.dataMod = rec.Campi("LastMod_Data").Valore
                            If rec.Campi("LastMod_User").IsNull = False Then logDittaGruppi.userMod = rec.Campi("LastMod_User").Valore.ToString
                            listaLog.Add(logDittaGruppi)
                            rec.MoveNext()
                        Loop
                        rec.Chiudi()
                    End If
                    ' ---------------------------------
                    ' DITTA/REPARTO - Mansioni
                    ' ---------------------------------
                    sql = "SELECT Codice, Ditta, Mansione, LastMod_Data, LastMod_User"
                    ' Job entries (a_Ditte_Mansioni) use the Mansione text as description and are
                    ' attributed to their Ditta.
                    sql = sql & " FROM a_Ditte_Mansioni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logDittaMans = Nothing : logDittaMans.Reset(True)
                        logDittaMans.tipoRecord = "D_M" : logDittaMans.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Mansione")
                        If rec.Campi("Mansione").IsNull = False Then logDittaMans.descrizione = rec.Campi("Mansione").Valore.ToString
                        logDittaMans.codiceRecord = rec.Campi("Codice").Valore
                        logDittaMans.codDitta = rec.Campi("Ditta").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logDittaMans.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logDittaMans.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logDittaMans)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' ---------------------------------
                    ' DITTA/REPARTO - Note
                    ' ---------------------------------
                    sql = "SELECT Codice, Ditta, LastMod_Data, LastMod_User"
                    ' Notes select no descriptive column, so descrizione keeps its Reset value,
                    ' and the output loop decides whether Descrizione is filled.
                    sql = sql & " FROM a_Ditte_Note"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logDittaNote = Nothing : logDittaNote.Reset(True)
                        logDittaNote.tipoRecord = "D_N" : logDittaNote.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Nota ditta")
                        logDittaNote.codiceRecord = rec.Campi("Codice").Valore
                        logDittaNote.codDitta = rec.Campi("Ditta").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logDittaNote.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logDittaNote.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logDittaNote)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' ---------------------------------
                    ' DITTA/REPARTO - SOPRALLUOGHI
                    ' ---------------------------------
                    sql = "SELECT Codice, Ditta, DataVisita, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Ditte_Sopralluoghi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logDittaSopr = Nothing : logDittaSopr.Reset(True)
                        logDittaSopr.tipoRecord = "D_S" : logDittaSopr.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Sopralluogo")
                        ' The visit date is turned into text with ToShortDateString, so its format
                        ' follows the current culture rather than the database.
                        If rec.Campi("DataVisita").IsNull = False Then logDittaSopr.descrizione = CDate(rec.Campi("DataVisita").Valore).ToShortDateString
                        logDittaSopr.codiceRecord = rec.Campi("Codice").Valore
                        logDittaSopr.codDitta = rec.Campi("Ditta").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logDittaSopr.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logDittaSopr.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logDittaSopr)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Accertamenti richiesti
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Tipo, LastMod_Data, LastMod_User"
                    ' From here on, entries belong to a lavoratore: codLav is set and codDitta is
                    ' not, so the output loop looks up the worker name and the worker's
                    ' ditta/reparto instead.
                    sql = sql & " FROM a_Lav_AccertRichiesti"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavAccRich = Nothing : logLavAccRich.Reset(True)
                        ' The Tipo column of the requested check is used as the description shown
                        ' in the log.
                        logLavAccRich.tipoRecord = "L_AR" : logLavAccRich.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Accertamento richiesto")
                        If rec.Campi("Tipo").IsNull = False Then logLavAccRich.descrizione = rec.Campi("Tipo").Valore.ToString
                        logLavAccRich.codiceRecord = rec.Campi("Codice").Valore
                        logLavAccRich.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavAccRich.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavAccRich.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavAccRich)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()
                    ' --------------------------
                    ' LAVORATORE - allegati anagrafici
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Descrizione, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Allegati"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavAll = Nothing : logLavAll.Reset(True)
                        logLavAll.tipoRecord = "L_A" : logLavAll.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Allegato lavoratore")
                        ' Worker attachments mirror the ditta attachments but are tied to the
                        ' Lavoratore code.
                        If rec.Campi("Descrizione").IsNull = False Then logLavAll.descrizione = rec.Campi("Descrizione").Valore.ToString
                        logLavAll.codiceRecord = rec.Campi("Codice").Valore
                        logLavAll.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavAll.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavAll.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavAll)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()
                    ' --------------------------
                    ' LAVORATORE - anagrafica
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Anagrafica"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavAnag = Nothing : logLavAnag.Reset(True)
                        ' The anagrafica section selects no descriptive column, so only the type
                        ' label, the worker and the modification data are logged.
                        logLavAnag.tipoRecord = "L_AN" : logLavAnag.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Anagrafica lavoratore")
                        logLavAnag.codiceRecord = rec.Campi("Codice").Valore
                        logLavAnag.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavAnag.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavAnag.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavAnag)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Anamnesi familiare
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavAnamFam = Nothing : logLavAnamFam.Reset(True)
                        ' Family history rows have no single descriptive field, so descrizione
                        ' stays at its Reset value.
                        logLavAnamFam.tipoRecord = "L_AFA" : logLavAnamFam.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Anamnesi familiare")
                        logLavAnamFam.codiceRecord = rec.Campi("Codice").Valore
                        logLavAnamFam.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavAnamFam.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavAnamFam.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavAnamFam)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Anamnesi fisiologica
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_AnamFis"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavAnamFis = Nothing : logLavAnamFis.Reset(True)
                        ' Physiological history rows carry no description either; only the worker
                        ' code and audit fields are taken.
                        logLavAnamFis.tipoRecord = "L_AFI" : logLavAnamFis.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Anamnesi fisiologica")
                        logLavAnamFis.codiceRecord = rec.Campi("Codice").Valore
                        logLavAnamFis.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavAnamFis.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavAnamFis.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavAnamFis)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Anamnesi lavorativa
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Mansione, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_AnamLav"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavAnamLav = Nothing : logLavAnamLav.Reset(True)
                        logLavAnamLav.tipoRecord = "L_AL" : logLavAnamLav.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Anamnesi lavorativa")
                        ' Occupational history uses Mansione as description, the same field that
                        ' the ListaMansioni branch lists as distinct values.
                        If rec.Campi("Mansione").IsNull = False Then logLavAnamLav.descrizione = rec.Campi("Mansione").Valore.ToString
                        logLavAnamLav.codiceRecord = rec.Campi("Codice").Valore
                        logLavAnamLav.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavAnamLav.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavAnamLav.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavAnamLav)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' ---------------------------------
                    ' LAVORATORE - anamnesi patologica remota
                    ' ---------------------------------
                    sql = "SELECT Codice, Lavoratore, Patologia, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_AnamPatRem"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavAnamPat = Nothing : logLavAnamPat.Reset(True)
                        logLavAnamPat.tipoRecord = "L_AP" : logLavAnamPat.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Anamnesi patologica")
                        ' The pathology name becomes the description, when present.
                        If rec.Campi("Patologia").IsNull = False Then logLavAnamPat.descrizione = rec.Campi("Patologia").Valore.ToString
                        logLavAnamPat.codiceRecord = rec.Campi("Codice").Valore
                        logLavAnamPat.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavAnamPat.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavAnamPat.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavAnamPat)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Diario assistenziale
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Data, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_DiarioAssist"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavDiarAss = Nothing : logLavDiarAss.Reset(True)
                        logLavDiarAss.tipoRecord = "L_DA" : logLavDiarAss.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Diario assistenziale")
                        ' Diary entries are described by their own Data, formatted as a short date
                        ' string in the current culture.
                        If rec.Campi("Data").IsNull = False Then logLavDiarAss.descrizione = CDate(rec.Campi("Data").Valore).ToShortDateString
                        logLavDiarAss.codiceRecord = rec.Campi("Codice").Valore
                        logLavDiarAss.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavDiarAss.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavDiarAss.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavDiarAss)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Esami
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Tipo, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Esami"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavEsami = Nothing : logLavEsami.Reset(True)
                        logLavEsami.tipoRecord = "L_E" : logLavEsami.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Esame")
                        ' Exams are described by their Tipo text.
                        If rec.Campi("Tipo").IsNull = False Then logLavEsami.descrizione = rec.Campi("Tipo").Valore.ToString
                        logLavEsami.codiceRecord = rec.Campi("Codice").Valore
                        logLavEsami.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavEsami.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavEsami.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavEsami)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - giudizi
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Data, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Giudizi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavGiudizi = Nothing : logLavGiudizi.Reset(True)
                        logLavGiudizi.tipoRecord = "L_G" : logLavGiudizi.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Giudizio")
                        ' Judgements are described by their Data as a short date string, not by
                        ' the judgement text.
                        If rec.Campi("Data").IsNull = False Then logLavGiudizi.descrizione = CDate(rec.Campi("Data").Valore).ToShortDateString
                        logLavGiudizi.codiceRecord = rec.Campi("Codice").Valore
                        logLavGiudizi.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavGiudizi.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavGiudizi.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavGiudizi)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Infortuni
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Tipo, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Infortuni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavInf = Nothing : logLavInf.Reset(True)
                        logLavInf.tipoRecord = "L_I" : logLavInf.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Infortunio")
                        ' Injuries are described by their Tipo text.
                        If rec.Campi("Tipo").IsNull = False Then logLavInf.descrizione = rec.Campi("Tipo").Valore.ToString
                        logLavInf.codiceRecord = rec.Campi("Codice").Valore
                        logLavInf.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavInf.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavInf.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavInf)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Note
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Note"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavNote = Nothing : logLavNote.Reset(True)
                        ' Worker notes, like ditta notes, carry no description column.
                        logLavNote.tipoRecord = "L_N" : logLavNote.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Nota lavoratore")
                        logLavNote.codiceRecord = rec.Campi("Codice").Valore
                        logLavNote.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavNote.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavNote.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavNote)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Vaccinazioni
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Tipo, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Vaccinazioni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavVacc = Nothing : logLavVacc.Reset(True)
                        logLavVacc.tipoRecord = "L_VA" : logLavVacc.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Vaccinazione")
                        ' Vaccinations are described by their Tipo text.
                        If rec.Campi("Tipo").IsNull = False Then logLavVacc.descrizione = rec.Campi("Tipo").Valore.ToString
                        logLavVacc.codiceRecord = rec.Campi("Codice").Valore
                        logLavVacc.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavVacc.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavVacc.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavVacc)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' --------------------------
                    ' LAVORATORE - Visite
                    ' --------------------------
                    sql = "SELECT Codice, Lavoratore, Data, LastMod_Data, LastMod_User"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If dataInizio <> #1/1/1900# Then
                        sql = sql & " AND LastMod_Data >= " & _db.ScriviData(dataInizio.ToString)
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        logLavVisite = Nothing : logLavVisite.Reset(True)
                        logLavVisite.tipoRecord = "L_VI" : logLavVisite.tipo = FunzioniLoc.systemDB.VociLingua(9999, "Visita")
                        ' Visits are described by their Data as a short date string. This is the
                        ' last source table, so its entries end up at the bottom of the output.
                        If rec.Campi("Data").IsNull = False Then logLavVisite.descrizione = CDate(rec.Campi("Data").Valore).ToShortDateString
                        logLavVisite.codiceRecord = rec.Campi("Codice").Valore
                        logLavVisite.codLav = rec.Campi("Lavoratore").Valore
                        If rec.Campi("LastMod_Data").IsNull = False Then logLavVisite.dataMod = rec.Campi("LastMod_Data").Valore
                        If rec.Campi("LastMod_User").IsNull = False Then logLavVisite.userMod = rec.Campi("LastMod_User").Valore.ToString
                        listaLog.Add(logLavVisite)
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                    ' Entries are emitted in section order, newest first only within each section,
                    ' so the table is grouped by source table rather than sorted by date overall.
                    ' logDitta is reused here as the loop variable for entries of every kind.
                    For Each logDitta In listaLog
                        r = dt.NewRow
                        r.Item("TipoRecord") = logDitta.tipoRecord
                        r.Item("CodiceRecord") = logDitta.codiceRecord
                        r.Item("CodiceDitta") = logDitta.codDitta
                        ' The ditta name is looked up only for ditta-side entries; for worker
                        ' entries codDitta is 0 and the column is filled from the worker below.
                        If logDitta.codDitta <> 0 Then r.Item("DittaReparto") = GetAttributo("D_nomeDittaReparto", logDitta.codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                        r.Item("CodiceLav") = logDitta.codLav
                        ' For worker entries, both the worker name and the worker's ditta/reparto
                        ' are looked up, one GetAttributo call each per row, which adds database
                        ' work on large logs.
                        If logDitta.codLav <> 0 Then
                            r.Item("Nome") = GetAttributo("L_nome", logDitta.codLav, #1/1/1900#, #1/1/1900#, "", 0)
                            r.Item("DittaReparto") = GetAttributo("L_nomeDittaReparto", logDitta.codLav, #1/1/1900#, #1/1/1900#, "", 0)
                        End If
                        r.Item("Tipo") = logDitta.tipo
                        ' A descrizione still equal to "@@@@@" leaves Descrizione as DBNull
                        ' instead of showing that string.
                        If logDitta.descrizione <> "@@@@@" Then r.Item("Descrizione") = logDitta.descrizione
                        ' A dataMod still at #1/1/1900# leaves DataMod as DBNull, so rows without
                        ' a stored modification date show an empty cell.
                        If logDitta.dataMod <> #1/1/1900# Then r.Item("DataMod") = logDitta.dataMod
                        ' A stored user code is translated to a display name by GetUserName; an
                        ' empty code is shown as "?".
                        If logDitta.userMod <> "" Then
                            r.Item("UserMod") = FunzioniLoc.systemDB.GetUserName(logDitta.userMod)
                        Else
                            r.Item("UserMod") = "?"
                        End If
                        dt.Rows.Add(r)
                    Next

                Case "ElencoAnni"
                    Dim r As DataRow, num, annoInizio As Integer
                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))

                    ' The list normally ends at 2001. If the clock reports a year up to 2001, the
                    ' start moves to three years back, so at least four years are listed.
                    annoInizio = 2001
                    If Year(Now) <= annoInizio Then
                        annoInizio = Year(Now) - 3
                    End If
                    ' Years run from the current one downward. For a current year of Y after 2001,
                    ' the rows are Y, Y-1, … 2001, so the table has Y-2000 rows.
                    For num = Year(Now) To annoInizio Step -1
                        r = dt.NewRow
                        r.Item("Codice") = num
                        r.Item("Descrizione") = num.ToString
                        dt.Rows.Add(r)
                    Next
                Case "ElencoAnni_next"
                    Dim r As DataRow, num As Integer

                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))

                    ' Four rows are produced: the current year and the next three, in ascending
                    ' order.
                    For num = Year(Now) To Year(Now) + 3 Step 1
                        r = dt.NewRow
                        r.Item("Codice") = num
                        r.Item("Descrizione") = num.ToString
                        dt.Rows.Add(r)
                    Next
                Case "ElencoMesi"
                    Dim r As DataRow, num, annoInizio As Integer, i As Integer

                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))

                    annoInizio = 2001
                    If Year(Now) <= annoInizio Then
                        annoInizio = Year(Now) - 3
                    End If
                    ' Years and months both count down, so the newest month comes first, and the
                    ' oldest row is month 1 of annoInizio.
                    For i = Year(Now) To annoInizio Step -1
                        For num = 12 To 1 Step -1
                            ' In the current year, months after the current month are skipped, so
                            ' the list ends at today's month and never shows future months.
                            If Not (i = Year(Now) And num > Month(Now)) Then
                                r = dt.NewRow
                                ' The code packs year and month as year*100 + month. For example,
                                ' month 7 of year Y gives Y*100+7, so the codes sort
                                ' chronologically as integers, and year = Codice \ 100 and month =
                                ' Codice Mod 100.
                                r.Item("Codice") = i * 100 + num
                                r.Item("Descrizione") = FunzioniLoc.systemDB.VociLinguaElenco("NomeMese", num) & " " & i.ToString
                                dt.Rows.Add(r)
                            End If
                        Next
                    Next
                Case "ElencoMesi_next"
                    Dim r As DataRow, num As Integer, i As Integer

                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))

                    For i = Year(Now) To Year(Now) + 3 Step 1
                        For num = 1 To 12 Step 1
                            ' Months before the current month of this year are skipped. The list
                            ' therefore starts at the current month and runs to December three
                            ' years ahead, giving (13 - current month) + 36 rows.
                            If Not (i = Year(Now) And num < Month(Now)) Then
                                r = dt.NewRow
                                r.Item("Codice") = i * 100 + num
                                r.Item("Descrizione") = FunzioniLoc.systemDB.VociLinguaElenco("NomeMese", num) & " " & i.ToString
                                dt.Rows.Add(r)
                            End If
                        Next
                    Next
                ' Both variants list levels 1 to 5 from LivelliDitte. The _tutti variant adds a
                ' Codice 0 "< tutti >" row first so that no level filter can be chosen.
                Case "ElencoLivelli", "ElencoLivelli_tutti"
                    Dim r As DataRow, num As Integer

                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    If tipo = "ElencoLivelli_tutti" Then
                        r = dt.NewRow
                        r.Item("Codice") = 0
                        r.Item("Descrizione") = FunzioniLoc.systemDB.VociLingua(3295, "< tutti >")
                        dt.Rows.Add(r)
                    End If
                    For num = 1 To 5
                        r = dt.NewRow
                        r.Item("Codice") = num
                        r.Item("Descrizione") = FunzioniLoc.systemDB.VociLinguaElenco("LivelliDitte", num)
                        dt.Rows.Add(r)
                    Next
                ' All three variants return Codice, RagSoc and Livello. They differ in the
                ' placeholder row's text and Livello, in whether only Livello >= 3 rows are kept,
                ' and in the sort order.
                Case "ListaDitte", "ListaDitteConLav_tutti", "ListaDitteConLav_altro"     ' filtroCod non serve come filtro
                    Dim sql As String, r As DataRow
                    Dim cod, livello As Integer

                    If tipo = "ListaDitte" Then
                        ' The placeholder SELECT has no WHERE clause, and DISTINCT collapses it to
                        ' one row. It produces that row only if a_Ditte holds at least one row in
                        ' any archive, which is why an empty result is handled separately below.
                        sql = "SELECT DISTINCT 0 As Codice, '" & FunzioniGen.TogliApici(FunzioniLoc.systemDB.VociLingua(3295, "< tutti >")) & "' As RagSoc, 0 As Livello"
                        sql = sql & " FROM a_Ditte"
                    ElseIf tipo = "ListaDitteConLav_tutti" Then
                        sql = "SELECT DISTINCT 0 As Codice, '" & FunzioniGen.TogliApici(FunzioniLoc.systemDB.VociLingua(3295, "< tutti >")) & "' As RagSoc, 3 As Livello"
                        sql = sql & " FROM a_Ditte"
                    Else
                        sql = "SELECT DISTINCT 0 As Codice, '" & FunzioniGen.TogliApici(FunzioniLoc.systemDB.VociLingua(9999, "< altro >")) & "' As RagSoc, 3 As Livello"
                        sql = sql & " FROM a_Ditte"
                    End If
                    ' UNION ALL appends the real ditte without de-duplicating them against the
                    ' placeholder.
                    sql = sql & " UNION ALL"
                    sql = sql & " SELECT Codice, RagSoc, Livello"
                    sql = sql & " FROM a_Ditte"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' The ConLav variants keep only level 3 and deeper, and their placeholder
                    ' carries Livello 3 so that it stays consistent with that filter.
                    If tipo = "ListaDitteConLav_tutti" Or tipo = "ListaDitteConLav_altro" Then
                        sql = sql & " AND Livello >= 3"
                    End If
                    sql = sql & " AND Attivo = 'S'"
                    ' ListaDitte sorts by Livello, so the Livello 0 placeholder comes first. The
                    ' ConLav variants sort by RagSoc only, so their placeholder is placed by its
                    ' own text.
                    If tipo = "ListaDitteConLav_tutti" Or tipo = "ListaDitteConLav_altro" Then
                        sql = sql & " ORDER BY RagSoc"
                    Else
                        sql = sql & " ORDER BY Livello, RagSoc"
                    End If
                    dt = _db.GetDataTable(sql)
                    ' An empty result means a_Ditte had no rows at all, so the placeholder is
                    ' rebuilt by hand with the same text and Livello the SQL would have given it.
                    If dt.Rows.Count = 0 Then
                        r = dt.NewRow
                        r.Item("Codice") = 0
                        If tipo = "ListaDitteConLav_altro" Then
                            r.Item("RagSoc") = FunzioniLoc.systemDB.VociLingua(9999, "< altro >")
                        Else
                            r.Item("RagSoc") = FunzioniLoc.systemDB.VociLingua(3295, "< tutti >")
                        End If
                        If tipo = "ListaDitteConLav_tutti" Or tipo = "ListaDitteConLav_altro" Then
                            r.Item("Livello") = 3
                        Else
                            r.Item("Livello") = 0
                        End If
                        dt.Rows.Add(r)
                    Else
                        ' Rows deeper than level 3 have RagSoc replaced by their hierarchy name,
                        ' one lookup per row. The placeholder (Livello 0 or 3) is never rewritten.
                        For Each r In dt.Rows
                            livello = CInt(r.Item("Livello"))
                            If livello > 3 Then
                                cod = CInt(r.Item("Codice"))
                                r.Item("RagSoc") = GetAttributo("D_nomeGerarchia", cod, #1/1/1900#, #1/1/1900#, "", 0)
                            End If
                        Next
                    End If

                Case "ListaDitteLivello"
                    Dim sql As String

                    sql = " SELECT Codice, RagSoc"
                    sql = sql & " FROM a_Ditte"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' filtroCod selects the Livello here, and inactive ditte are included because
                    ' no Attivo condition is added.
                    sql = sql & " AND Livello = " & filtroCod.ToString
                    sql = sql & " ORDER BY RagSoc"
                    dt = _db.GetDataTable(sql)

                Case "ListaGruppiDitta"
                    Dim sql As String, r As DataRow

                    ' The same placeholder technique as ListaDitte, with a Codice 0 "< n.d. >" row
                    ' taken from a_Ditte_Gruppi.
                    sql = "SELECT DISTINCT 0 As Codice, '" & FunzioniGen.TogliApici(FunzioniLoc.systemDB.VociLingua(9999, "< n.d. >")) & "' As Gruppo"
                    sql = sql & " FROM a_Ditte_Gruppi"
                    sql = sql & " UNION ALL"
                    sql = sql & " SELECT Codice, Gruppo"
                    sql = sql & " FROM a_Ditte_Gruppi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' Val turns filtro into a number, so non-numeric text gives 0 and text such as
                    ' "12x" gives 12.
                    sql = sql & " AND Ditta = " & Val(filtro).ToString
                    sql = sql & " AND Attivo = 'S'"
                    ' Sorting by Gruppo places the placeholder by its own text among the real
                    ' groups; Codice DESC breaks ties between equal names.
                    sql = sql & " ORDER BY Gruppo, Codice DESC"
                    dt = _db.GetDataTable(sql)
                    ' The fallback covers an a_Ditte_Gruppi table with no rows, where the
                    ' placeholder SELECT returns nothing.
                    If dt.Rows.Count = 0 Then
                        r = dt.NewRow
                        r.Item("Codice") = 0
                        r.Item("Gruppo") = FunzioniLoc.systemDB.VociLingua(9999, "< n.d. >")
                        dt.Rows.Add(r)
                    End If

                Case "ListaMansioniDitta"
                    Dim sql As String

                    sql = "SELECT Codice, Mansione"
                    sql = sql & " FROM a_Ditte_Mansioni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Ditta = " & Val(filtro).ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY Mansione, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoDitte", "ElencoDitte_noStat"
                    Dim sql As String, r As DataRow, cod, livello As Integer
                    ' The quoted-space and 0 columns are placeholders that the loop below fills
                    ' for each ditta; selecting them in SQL gives the table those columns without
                    ' adding them by hand.
                    sql = "SELECT Codice, RagSoc, Livello, ' ' As DescLivello, ' ' As Gerarchia, ' ' As Comparto, ' ' As Area, ' ' As Azienda, CodClass,"
                    sql = sql & " 0 AS M, 0 AS F, 0 AS RisCan, 0 As RisBio, Visite_Inizio, Visite_Periodo,"
                    sql = sql & "  Visite_Complete, Attivo"
                    sql = sql & " FROM a_Ditte"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' The filter is a prefix match: filtro goes through FunzioniGen.TogliApici,
                    ' and _db.CarattereJolly is appended inside the quoted LIKE pattern.
                    If filtro <> "" Then
                        sql = sql & " AND RagSoc LIKE '" & FunzioniGen.TogliApici(filtro) & _db.CarattereJolly & "'"
                    End If
                    sql = sql & " ORDER BY RagSoc"
                    dt = _db.GetDataTable(sql)
                    ' Each row costs four or eight GetAttributo calls, depending on the variant,
                    ' so large archives make this branch slow.
                    For Each r In dt.Rows
                        cod = CInt(r.Item("Codice"))
                        ' gerarchia
                        r.Item("Gerarchia") = GetAttributo("D_nomeGerarchia", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        r.Item("Comparto") = GetAttributo("D_nomeComparto", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        r.Item("Area") = GetAttributo("D_nomeArea", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        r.Item("Azienda") = GetAttributo("D_nomeDitta", cod, #1/1/1900#, #1/1/1900#, "", 0)

                        ' Only ElencoDitte computes worker and risk counts; with _noStat, M, F,
                        ' RisCan and RisBio stay at the 0 the SQL gave them.
                        If tipo = "ElencoDitte" Then
                            ' num lavoratori e rischi
                            r.Item("M") = GetAttributo("D_numMaschi", cod, #1/1/1900#, #1/1/1900#, "", 0)
                            r.Item("F") = GetAttributo("D_numFemmine", cod, #1/1/1900#, #1/1/1900#, "", 0)
                            r.Item("RisCan") = GetAttributo("D_numRisCanc", cod, #1/1/1900#, #1/1/1900#, "", 0)
                            r.Item("RisBio") = GetAttributo("D_numRisBio", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        End If
                        'livello
                        livello = CInt(r.Item("Livello"))
                        ' The numeric Livello is shown through the LivelliDitte list, the same
                        ' source ElencoLivelli uses.
                        r.Item("DescLivello") = FunzioniLoc.systemDB.VociLinguaElenco("LivelliDitte", livello)
                    Next
                Case "listaPossibiliPadri"
                    Dim r As DataRow, cod As Integer
                    Dim sql As String

                    ' The "< nessuno >" placeholder is always present, and it is the only row when
                    ' filtro is "1".
                    sql = "SELECT DISTINCT 0 As Codice, '" & FunzioniGen.TogliApici(FunzioniLoc.systemDB.VociLingua(5575, "< nessuno >")) & "' As RagSoc, 0 As Livello"
                    sql = sql & " FROM a_Ditte"
                    If filtro <> "1" Then
                        sql = sql & " UNION ALL"
                        sql = sql & " SELECT Codice, RagSoc, Livello"
                        sql = sql & " FROM a_Ditte"
                        sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                        sql = sql & " AND Attivo = 'S'"
                        ' filtro is the level of the ditta being edited and limits its possible
                        ' parents: "2" allows level 1, "3" allows levels 1 and 2, "4" allows level
                        ' 3, and "5" allows levels 3 and 4. Any other value adds no level
                        ' condition.
                        Select Case filtro
                            Case "2"        ' puó essere padre solo un'azienda
                                sql = sql & " AND Livello = 1"
                            Case "3"
                                sql = sql & " AND Livello < 3"
                            Case "4"
                                sql = sql & " AND Livello = 3"
                            Case "5"
                                sql = sql & " AND Livello IN (3, 4)"
                        End Select
                        sql = sql & " ORDER BY Livello, RagSoc"
                    End If
                    dt = _db.GetDataTable(sql)
                    ' An empty a_Ditte makes the placeholder SELECT return nothing, so the "<
                    ' nessuno >" row is added by hand.
                    If dt.Rows.Count = 0 Then
                        r = dt.NewRow
                        r.Item("Codice") = 0
                        r.Item("RagSoc") = FunzioniLoc.systemDB.VociLingua(5575, "< nessuno >")
                        r.Item("Livello") = 0
                        dt.Rows.Add(r)
                    Else
                        For Each r In dt.Rows
                            cod = CInt(r.Item("Codice"))
                            ' Real rows (Codice > 0) get RagSoc replaced by the
                            ' hierarchy-with-level name; the placeholder keeps its text.
                            If cod > 0 Then r.Item("RagSoc") = GetAttributo("D_nomeGerarchiaLivello", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        Next
                    End If
                Case "ElencoLavoratori", "ElencoLavoratoriGiudizio"
                    Dim sql As String, r As DataRow, cod, codDitta, codGruppo As Integer
                    Dim dataGiud As String
                    ' Ditta is first taken from the stored DittaDescr and rewritten below only
                    ' when CodDitta > 0. The quoted-space columns are placeholders filled per row.
                    sql = "SELECT Codice, Nome, Sesso, Nato_Data, CF, Ditta As CodDitta, ' ' As Mansione,"
                    sql = sql & " DittaDescr As Ditta, Gruppo As CodGruppo, ' ' As Gruppo, ' ' As Comparto, ' ' As Area,"
                    sql = sql & " ' ' As Azienda, ' ' As Sede, ' ' As RapportoLavoro, ' ' As Orario, "
                    ' DataGiudizio is seeded with the _db.FunzioneGetData expression, not a blank,
                    ' while CriterioAtt is the constant 'S' on every row.
                    sql = sql & _db.FunzioneGetData & " As DataGiudizio, ' ' As Mans_Giudizio, Attivo, 'S' As CriterioAtt"
                    sql = sql & " FROM a_Lav"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' filtro is a prefix on Nome, joined with _db.CarattereJolly like the RagSoc
                    ' filter in ElencoDitte. A non-zero filtroCod also restricts the list to one
                    ' ditta/reparto.
                    If filtro <> "" Then
                        sql = sql & " AND Nome LIKE '" & FunzioniGen.TogliApici(filtro) & _db.CarattereJolly & "'"
                    End If
                    If filtroCod <> 0 Then
                        sql = sql & " AND Ditta = " & filtroCod.ToString
                    End If
                    sql = sql & " ORDER BY Nome"
                    dt = _db.GetDataTable(sql)
                    For Each r In dt.Rows
                        cod = CInt(r.Item("Codice"))   ' codice lavoratore
                        ' codice ditta/reparto
                        codDitta = CInt(r.Item("CodDitta"))
                        ' The ditta hierarchy columns are resolved only for workers assigned to a
                        ' ditta; otherwise Comparto, Area and Azienda keep their blank
                        ' placeholders.
                        If codDitta > 0 Then
                            r.Item("Ditta") = GetAttributo("D_nomeGerarchia", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                            r.Item("Comparto") = GetAttributo("D_nomeComparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                            r.Item("Area") = GetAttributo("D_nomeArea", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                            r.Item("Azienda") = GetAttributo("D_nomeDitta", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                        End If
                        ' Job, site, employment relation and working hours are looked up per
                        ' worker on every row, whatever the variant.
                        r.Item("Mansione") = GetAttributo("L_mansione", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        r.Item("Sede") = GetAttributo("L_sede", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        r.Item("RapportoLavoro") = GetAttributo("L_rapportoLavoro", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        r.Item("Orario") = GetAttributo("L_orario", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        ' codice gruppo
                        codGruppo = CInt(r.Item("CodGruppo"))
                        ' Gruppo stays blank for workers with no group code.
                        If codGruppo > 0 Then
                            r.Item("Gruppo") = GetAttributo("G_nome", codGruppo, #1/1/1900#, #1/1/1900#, "", 0)
                        End If
                        ' data e mansione del giudizio all'interno del ciclo del programma
                        If tipo = "ElencoLavoratoriGiudizio" Then
                            ' The attribute comes back as one string, with the date in its first
                            ' 10 characters and the judgement's job text after it. A string of 10
                            ' characters or fewer leaves DataGiudizio as DBNull.
                            dataGiud = GetAttributo("L_ultimoGiudizioMansData", cod, #1/1/1900#, #1/1/1900#, "", 0)
                            If dataGiud.Length > 10 Then
                                r.Item("DataGiudizio") = dataGiud.Substring(0, 10)
                                r.Item("Mans_Giudizio") = dataGiud.Substring(10)
                            Else
                                r.Item("DataGiudizio") = DBNull.Value
                            End If
                        End If
                    Next
                Case "ElencoAllegatiDitta"
                    Dim sql As String

                    sql = "SELECT Codice, Descrizione, [File], Attivo"
                    sql = sql & " FROM a_Ditte_Allegati"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' filtro carries the ditta code, read with Val. The same pattern recurs in the
                    ' per-ditta lists below, and inactive rows are returned with their Attivo
                    ' flag.
                    sql = sql & " AND Ditta = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Descrizione, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoGruppiDitta"
                    Dim sql As String

                    sql = "SELECT Codice, Gruppo, Attivo"
                    sql = sql & " FROM a_Ditte_Gruppi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Ditta = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Gruppo, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoLavoratoriDitta", "ElencoLavoratoriDitta_Gruppo"
                    Dim r As DataRow, sql As String, cod As Integer

                    sql = "SELECT Codice, Nome, ' ' As Mansione, ' ' As Gruppo, Sesso, Nato_Data, Attivo"
                    sql = sql & " FROM a_Lav"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' Workers are selected by ditta code from filtro. Inactive workers are
                    ' included, and Attivo is returned for the caller to show or filter.
                    sql = sql & " AND  Ditta = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Nome"
                    dt = _db.GetDataTable(sql)
                    For Each r In dt.Rows
                        cod = CInt(r.Item("Codice"))
                        r.Item("Mansione") = GetAttributo("L_mansione", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        ' Only the _Gruppo variant fills Gruppo; the other variant leaves the
                        ' quoted-space placeholder.
                        If tipo = "ElencoLavoratoriDitta_Gruppo" Then
                            r.Item("Gruppo") = GetAttributo("L_descrGruppo", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        End If
                    Next

                Case "ElencoMansioniDitta"
                    Dim sql As String

                    sql = "SELECT Codice, Mansione, Attivo"
                    sql = sql & " FROM a_Ditte_Mansioni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Ditta = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Mansione, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoNoteDitta"
                    Dim sql As String

                    sql = "SELECT Codice, LastMod_Data, Attivo"
                    sql = sql & " FROM a_Ditte_Note"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Ditta = " & Val(filtro).ToString
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoSopralluoghiDitta"
                    Dim sql As String

                    sql = "SELECT Codice, DataVisita, Attivo"
                    sql = sql & " FROM a_Ditte_Sopralluoghi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Ditta = " & Val(filtro).ToString
                    sql = sql & " ORDER BY DataVisita DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoStampeDitta", "ElencoStampeLavoratore"
                    Dim rec As DataRow, sql As String, r As DataRow
                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    dt.Columns.Add("Data", Type.GetType("System.DateTime"))
                    sql = "SELECT ID, DocKey_3, DocKey_5"
                    sql = sql & " FROM a_StampaTes"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    If tipo = "ElencoStampeDitta" Then
                        ' The same filtro text is matched against DocKey_8 for ditta prints and
                        ' DocKey_6 for worker prints, as a quoted string rather than a number.
                        sql = sql & " AND DocKey_8 = '" & FunzioniGen.TogliApici(filtro) & "'"
                    Else
                        sql = sql & " AND DocKey_6 = '" & FunzioniGen.TogliApici(filtro) & "'"
                    End If
                    sql = sql & " ORDER BY ID DESC"
                    ' The raw rows go into dt2 because dt needs typed columns: Codice as Int32 and
                    ' Data as DateTime.
                    dt2 = _db.GetDataTable(sql)
                    For Each rec In dt2.Rows
                        r = dt.NewRow
                        r.Item("Codice") = rec.Item("ID")
                        r.Item("Descrizione") = rec.Item("DocKey_5")
                        ' DocKey_3 is converted only when IsDate accepts it, so prints with a
                        ' missing or unparsable date keep Data as DBNull.
                        If IsDate(rec.Item("DocKey_3")) Then
                            r.Item("Data") = CDate(rec.Item("DocKey_3"))
                        End If
                        dt.Rows.Add(r)
                    Next

                Case "ElencoStampe_ElenchiLav"
                    Dim rec As DataRow, sql As String, r As DataRow
                    dt.Columns.Add("Codice", Type.GetType("System.Int32"))
                    dt.Columns.Add("Descrizione", Type.GetType("System.String"))
                    dt.Columns.Add("Data", Type.GetType("System.DateTime"))
                    sql = "SELECT ID, DocKey_3, DocKey_5"
                    sql = sql & " FROM a_StampaTes"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' Only a_StampaTes rows whose DocKey_1 holds the fixed text '401' are listed,
                    ' sorted by description instead of by ID.
                    sql = sql & " AND DocKey_1 = '401'"
                    sql = sql & " ORDER BY DocKey_5"
                    dt2 = _db.GetDataTable(sql)
                    For Each rec In dt2.Rows
                        r = dt.NewRow
                        r.Item("Codice") = rec.Item("ID")
                        r.Item("Descrizione") = rec.Item("DocKey_5")
                        If IsDate(rec.Item("DocKey_3")) Then
                            r.Item("Data") = CDate(rec.Item("DocKey_3"))
                        End If
                        dt.Rows.Add(r)
                    Next

                Case "Tab_Ditte"
                    Dim sql As String

                    sql = "SELECT * FROM a_Ditte"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' Returns every column of the single ditta whose code is Val(filtro); an
                    ' unmatched code gives an empty table with the full schema.
                    sql = sql & " AND Codice = " & Val(filtro).ToString
                    dt = _db.GetDataTable(sql)

                Case "ListaMansioni"
                    Dim sql As String

                    ' DISTINCT turns the occupational-history jobs into a list of values already
                    ' used in this archive, one per distinct text.
                    sql = "SELECT DISTINCT Mansione"
                    sql = sql & " FROM a_Lav_AnamLav"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY Mansione"
                    dt = _db.GetDataTable(sql)

                Case "ListaAnamPat_Patologie"
                    Dim sql As String

                    sql = "SELECT DISTINCT Patologia"
                    sql = sql & " FROM a_Lav_AnamPatRem"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY Patologia"
                    dt = _db.GetDataTable(sql)

                Case "ListaAnamFam_AffettoDa"
                    Dim sql As String

                    ' Plain UNION merges duplicates across the four pathology columns of father
                    ' and mother, so each text appears once under the single name Descrizione.
                    sql = "SELECT DISTINCT Descrizione FROM"
                    sql = sql & " (SELECT Padre_Patologia1 AS Descrizione"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Padre_Patologia2 AS Descrizione"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Madre_Patologia1 AS Descrizione"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Madre_Patologia2 AS Descrizione"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S')"
                    sql = sql & " ORDER BY Descrizione"
                    dt = _db.GetDataTable(sql)

                Case "ListaAnamFam_CausaDec"
                    Dim sql As String

                    ' The same technique applies to the father's and mother's cause of death,
                    ' giving one sorted list of distinct texts.
                    sql = "SELECT DISTINCT Descrizione FROM"
                    sql = sql & " (SELECT Padre_CausaDecesso AS Descrizione"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Madre_CausaDecesso AS Descrizione"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S')"
                    sql = sql & " ORDER BY Descrizione"
                    dt = _db.GetDataTable(sql)

                Case "ListaInfortuni_TipoDanno"
                    Dim sql As String

                    ' Both damage-type columns of an injury are merged into one list of distinct
                    ' texts.
                    sql = "SELECT DISTINCT Descrizione FROM"
                    sql = sql & " (SELECT TipoDanno1 AS Descrizione"
                    sql = sql & " FROM a_Lav_Infortuni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT TipoDanno2 AS Descrizione"
                    sql = sql & " FROM a_Lav_Infortuni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S')"
                    sql = sql & " ORDER BY Descrizione"
                    dt = _db.GetDataTable(sql)

                Case "ListaVaccinazioni_Risposta"
                    Dim sql As String

                    sql = "SELECT DISTINCT Risposta"
                    sql = sql & " FROM a_Lav_Vaccinazioni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY Risposta"
                    dt = _db.GetDataTable(sql)

                Case "ListaVisite_Sintomi"
                    Dim sql As String

                    ' All ten symptom columns of active visits are merged with UNION into one
                    ' sorted list of distinct symptom texts, so a symptom used in any slot appears
                    ' once.
                    sql = "SELECT DISTINCT Descrizione FROM "
                    sql = sql & " (SELECT Sintomo1 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo2 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo3 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo4 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo5 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo6 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo7 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo8 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo9 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Sintomo10 AS Descrizione"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S')"
                    sql = sql & " ORDER BY Descrizione"
                    dt = _db.GetDataTable(sql)

                Case "ListaVisite_Conclusioni"
                    Dim sql As String

                    ' DISTINCT is applied inside the subquery, and the outer query only sorts.
                    sql = "SELECT Conclusioni FROM"
                    sql = sql & " (SELECT DISTINCT Conclusioni"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S')"
                    sql = sql & " ORDER BY Conclusioni"
                    dt = _db.GetDataTable(sql)

                Case "ListaGiudizi_ConsigliMans"
                    Dim sql As String

                    sql = "SELECT DISTINCT Descrizione FROM"
                    ' Limitations and prescriptions share one distinct list, so text used in
                    ' either field is offered for both.
                    sql = sql & " (SELECT Mans_Limitazioni AS Descrizione"
                    sql = sql & " FROM a_Lav_Giudizi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " UNION"
                    sql = sql & " SELECT Mans_Prescrizioni AS Descrizione"
                    sql = sql & " FROM a_Lav_Giudizi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S')"
                    sql = sql & " ORDER BY Descrizione"
                    dt = _db.GetDataTable(sql)

                Case "ListaGiudizi_CondizioniRI"
                    Dim sql As String

                    ' A single column is wrapped in a subquery like the multi-column lists, so all
                    ' these lists share the Descrizione column name.
                    sql = "SELECT DISTINCT Descrizione FROM "
                    sql = sql & " (SELECT RI_Limitazioni AS Descrizione"
                    sql = sql & " FROM a_Lav_Giudizi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Attivo = 'S')"
                    sql = sql & " ORDER BY Descrizione"
                    dt = _db.GetDataTable(sql)

                Case "ElencoAccertamentiLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Scadenza, Tipo, Attivo"
                    sql = sql & " FROM a_Lav_AccertRichiesti"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    ' From here on, filtro carries the lavoratore code read with Val; each list
                    ' returns the worker's active and inactive rows together with their Attivo
                    ' flag.
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Scadenza DESC, Tipo, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoAllegatiLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Descrizione, [File], Attivo"
                    sql = sql & " FROM a_Lav_Allegati"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Descrizione, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoAnagraficaLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, LastMod_Data, Attivo"
                    sql = sql & " FROM a_Lav_Anagrafica"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoAnamFamLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, LastMod_Data, Eredopatie, Attivo"
                    sql = sql & " FROM a_Lav_AnamFam"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoAnamFisLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, LastMod_Data, Attivo"
                    sql = sql & " FROM a_Lav_AnamFis"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoAnamLavLavoratore"
                    Dim sql As String, r As DataRow, cod As Integer

                    ' DittaDescr and the DescrGruppo placeholder are rewritten below from the
                    ' Ditta and Gruppo codes, when those codes are positive.
                    sql = "SELECT Codice, Inizio, Fine, Mansione, Ditta, DittaDescr, Gruppo, ' ' As DescrGruppo, Attivo"
                    sql = sql & " FROM a_Lav_AnamLav"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Inizio DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)
                    For Each r In dt.Rows
                        ' Non-positive codes keep the stored DittaDescr text and the blank
                        ' DescrGruppo.
                        cod = CInt(r.Item("Ditta"))
                        If cod > 0 Then r.Item("DittaDescr") = GetAttributo("D_nomeGerarchia", cod, #1/1/1900#, #1/1/1900#, "", 0)
                        cod = CInt(r.Item("Gruppo"))
                        If cod > 0 Then r.Item("DescrGruppo") = GetAttributo("G_nome", cod, #1/1/1900#, #1/1/1900#, "", 0)
                    Next

                Case "ElencoAnamPatLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Patologia, DataInizio, DataDiagnosi, InAtto, Attivo"
                    sql = sql & " FROM a_Lav_AnamPatRem"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Patologia, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoDiarioAssistLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Data, Autore, Testo, Attivo"
                    sql = sql & " FROM a_Lav_DiarioAssist"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoEsamiLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Data, Tipo, NumAllegato, NellaNorma, Conclusioni1, Attivo"
                    sql = sql & " FROM a_Lav_Esami"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Data DESC, Tipo, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoGiudiziLavoratore"
                    Dim r As DataRow, sql As String, tipoRischio, tipoGiudizio As Integer

                    sql = "SELECT Codice, Data, TipoRischio, Mans_Giudizio, Mans_TipoGiudizio, RI_Giudizio, RI_TipoGiudizio, Attivo"
                    sql = sql & " FROM a_Lav_Giudizi"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)
                    For Each r In dt.Rows
                        ' TipoRischio decides which judgements apply. A value of 1 or less shows
                        ' only the RI judgement, 2 or 3 shows both, 4 shows only the job
                        ' judgement, and a value above 4 marks both "n.a.".
                        tipoRischio = CInt(r.Item("TipoRischio"))
                        If tipoRischio <= 1 Or tipoRischio > 4 Then
                            r.Item("Mans_Giudizio") = FunzioniLoc.systemDB.VociLingua(5638, "n.a.")
                        Else
                            tipoGiudizio = CInt(r.Item("Mans_TipoGiudizio"))
                            ' A judgement type of 0 or less leaves the stored Mans_Giudizio text
                            ' unchanged instead of replacing it with a label.
                            If tipoGiudizio > 0 Then
                                r.Item("Mans_Giudizio") = FunzioniLoc.systemDB.VociLinguaElenco("TipoGiudizio", tipoGiudizio)
                            End If
                        End If
                        If tipoRischio >= 4 Then
                            r.Item("RI_Giudizio") = FunzioniLoc.systemDB.VociLingua(5638, "n.a.")
                        Else
                            ' The RI judgement is decoded through the separate TipoGiudizioRI
                            ' list, under the same rule that 0 keeps the stored text.
                            tipoGiudizio = CInt(r.Item("RI_TipoGiudizio"))
                            If tipoGiudizio > 0 Then
                                r.Item("RI_Giudizio") = FunzioniLoc.systemDB.VociLinguaElenco("TipoGiudizioRI", tipoGiudizio)
                            End If
                        End If
                    Next

                Case "ElencoInfortuniLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Data, Tipo, Attivo"
                    sql = sql & " FROM a_Lav_Infortuni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Data DESC, Tipo, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoNoteLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, LastMod_Data, Attivo"
                    sql = sql & " FROM a_Lav_Note"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY LastMod_Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoVaccinazioniLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Tipo, Risposta, Titoli, ProxScadenza, Data_1, Attivo"
                    sql = sql & " FROM a_Lav_Vaccinazioni"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Data_1 DESC, Tipo, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ElencoVisiteLavoratore"
                    Dim sql As String

                    sql = "SELECT Codice, Tipo, Motivo, Data, Attivo"
                    sql = sql & " FROM a_Lav_Visite"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Lavoratore = " & Val(filtro).ToString
                    sql = sql & " ORDER BY Data DESC, Codice DESC"
                    dt = _db.GetDataTable(sql)

                Case "ProgrAnno"
                    Dim rec As DataAccess.cursore, sql As String, r As DataRow
                    Dim annoFiltro As Integer, annoCorrente, meseCorrente, periodo, ditta As Integer
                    Dim nomeDitta As String

                    ' filtro must be a year here, because CInt throws on non-numeric text and that
                    ' sends control to the Catch block.
                    annoFiltro = CInt(filtro)
                    dt.Columns.Add("DittaReparto", Type.GetType("System.String"))
                    dt.Columns.Add("Mese", Type.GetType("System.Int32"))

                    ' Only active ditte of level 3 or deeper with a start date and a positive
                    ' period are scheduled, and the positive period guarantees the month loop
                    ' below ends.
                    sql = "SELECT Codice, Visite_periodo, Visite_Inizio"
                    sql = sql & " FROM a_Ditte"
                    sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND Livello >= 3"
                    sql = sql & " AND Visite_Inizio Is Not Null"
                    sql = sql & " AND Visite_Periodo > 0"
                    sql = sql & " AND Attivo = 'S'"
                    sql = sql & " ORDER BY RagSoc"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof
                        ditta = CInt(rec.Campi("Codice").Valore)
                        ' The hierarchy-with-level name is looked up once per ditta, before its
                        ' dates are stepped through.
                        nomeDitta = GetAttributo("D_nomeGerarchiaLivello", ditta, #1/1/1900#, #1/1/1900#, "", 0)
                        annoCorrente = Year(CDate(rec.Campi("Visite_Inizio").Valore))
                        meseCorrente = Month(CDate(rec.Campi("Visite_Inizio").Valore))
                        periodo = CInt(rec.Campi("Visite_periodo").Valore)
                        ' Starting from the first visit, the month advances by periodo until the
                        ' year passes annoFiltro, and only months that fall in annoFiltro become
                        ' rows. For example, a start in month 10 of the previous year with periodo
                        ' 6 gives rows for months 4 and 10.
                        Do While annoCorrente <= annoFiltro
                            If annoCorrente = annoFiltro Then
                                r = dt.NewRow
                                r.Item("DittaReparto") = nomeDitta
                                r.Item("Mese") = meseCorrente
                                dt.Rows.Add(r)
                            End If
                            meseCorrente = meseCorrente + periodo
                            ' Overflowing months are carried into years; a loop rather than a
                            ' single subtraction also handles periods longer than 12.
                            Do While meseCorrente > 12
                                annoCorrente = annoCorrente + 1
                                meseCorrente = meseCorrente - 12
                            Loop
                        Loop
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

                Case "ProgrGruppi"
                    Dim rec As DataAccess.cursore, sql As String, r As DataRow
                    Dim annoFiltro, meseFiltro As Integer, annoCorrente, meseCorrente, periodo As Integer

                    ' filtro holds the year in its first four characters and the month in its last
                    ' two. A six-character value therefore selects one month, and a non-numeric
                    ' part throws into the Catch block.
                    annoFiltro = CInt(Left(filtro, 4))      ' l'anno é messo a sx
                    meseFiltro = CInt(Right(filtro, 2))     ' il mese é messo a dx
                    dt.Columns.Add("CodDitta", Type.GetType("System.Int32"))
                    dt.Columns.Add("CodGruppo", Type.GetType("System.Int32"))

                    ' An implicit join pairs each active ditta of level 3 or deeper with its
                    ' active groups in the same archive that have a start date and a positive
                    ' period.
                    sql = "SELECT a_Ditte.Codice AS CodDitta, a_Ditte_Gruppi.Codice AS CodGruppo, a_Ditte_Gruppi.Periodo, a_Ditte_Gruppi.DataInizio"
                    sql = sql & " FROM a_Ditte, a_Ditte_Gruppi"
                    sql = sql & " WHERE a_Ditte.Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND a_Ditte_Gruppi.Archivio = " & _indiceArchivio.ToString
                    sql = sql & " AND a_Ditte.Livello >= 3"
                    sql = sql & " AND a_Ditte.Attivo = 'S'"
                    sql = sql & " AND a_Ditte.Codice = a_Ditte_Gruppi.Ditta"
                    sql = sql & " AND a_Ditte_Gruppi.DataInizio Is Not Null"
                    sql = sql & " AND a_Ditte_Gruppi.Periodo > 0"
                    sql = sql & " AND a_Ditte_Gruppi.Attivo = 'S'"
                    sql = sql & " ORDER BY a_Ditte.RagSoc, a_Ditte_Gruppi.Gruppo"
                    rec = _db.Query(sql)
                    recAperto = rec
                    Do While Not rec.Eof

                        annoCorrente = Year(CDate(rec.Campi("DataInizio").Valore))
                        meseCorrente = Month(CDate(rec.Campi("DataInizio").Valore))
                        periodo = CInt(rec.Campi("Periodo").Valore)
                        Do While annoCorrente <= annoFiltro
                            ' A row is added only when a step lands exactly on the filter month
                            ' and year. For example, a group starting in month 2 with periodo 4
                            ' hits months 2, 6 and 10, so a filter on month 10 of that year
                            ' includes it.
                            If annoCorrente = annoFiltro And meseCorrente = meseFiltro Then
                                r = dt.NewRow
                                r.Item("CodDitta") = CInt(rec.Campi("CodDitta").Valore)
                                r.Item("CodGruppo") = CInt(rec.Campi("CodGruppo").Valore)
                                dt.Rows.Add(r)
                            End If
                            meseCorrente = meseCorrente + periodo
                            Do While meseCorrente > 12
                                annoCorrente = annoCorrente + 1
                                meseCorrente = meseCorrente - 12
                            Loop
                        Loop
                        rec.MoveNext()
                    Loop
                    rec.Chiudi()

            End Select
            ' Every branch that does not throw reaches this line, including an unknown tipo, which
            ' returns the empty dt.
            Return dt
        Catch ex As Exception
            ' Only the last cursor stored in recAperto is closed here, whichever section of
            ' LogModifiche or which cursor branch was running when the error occurred.
            If recAperto IsNot Nothing Then recAperto.Chiudi()
            ' The exception is reported through FunzioniGen.ExceptionMessage and not rethrown, so
            ' callers always receive a table and never see the exception.
            FunzioniGen.ExceptionMessage(ex)
            ' The table returned after an error may be partly filled, holding the columns and rows
            ' added before the failure, so callers cannot tell it from a complete result.
            Return dt
        End Try
    End Function


End Class
