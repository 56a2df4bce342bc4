' Imports a version 2 archive, opened through ApriFileAccess, into the current database one source
' table at a time. Company rows go first, then their attachments, groups, tasks and site visits,
' then Pazienti and every table linked to a patient, and last the prints, file settings, selection
' criteria and tariffs. Three dictionaries map each source code to the code returned by the
' matching insert routine. The sections therefore have to run in this order, so a child row can
' find its parent's new code. The first successful check opens a single transaction, committed
' only after the last section; any failed insert or exception rolls it back and returns False.
Imports GestioneDB
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO


Imports LR_DESKTOP.GestioneFilesDirectory.GestioneFilesDirectory

Partial Public Class DbArchivio


#Region " Procedure per gestire l'archivio in versione 2"

    ''' <summary>
    ''' Returns True when every section has been read and the transaction, if one was opened, has
    ''' been committed. Returns False after a message when the archive cannot be opened or has an
    ''' unsupported version, and after a rollback when any insert fails. recordNonImportati starts
    ''' at 0 and counts rows dropped because a parent code has no mapping or DatiValidi rejects the
    ''' record. Rows dropped for other reasons are not counted: Pazienti without a usable CliAnagr
    ''' row, prints, File rows, criteria and tariffs.
    ''' </summary>
    Public Function ImportaArchivioSytebex_2x(ByVal nomeFile As String, ByRef recordNonImportati As Integer) As Boolean

        ' cicla principale di apertura dell'archivio
        Dim conn As New DataAccess.Database

        ' numeri dei nuovi record, per modificare i riferimenti
        Dim elencoPazienti As New Dictionary(Of Integer, Integer)
        ' Keys are source CliDitte codes and values are the codes returned by Table_Ditte_Insert.
        ' Company children, work histories and prints read it through ContainsKey before indexing,
        ' and a missing key turns the reference into 0. Adding a source code a second time would
        ' throw, and the Catch block then rolls everything back.
        Dim elencoDitte As New Dictionary(Of Integer, Integer)
        ' Filled only by the DitteGruppi section, from source group code to new code. It is read
        ' only when CodGruppo is remapped in CliAnLav, so DitteGruppi has to be imported before
        ' CliAnLav.
        Dim elencoSottoDitte As New Dictionary(Of Integer, Integer)

        ' variabili di comodo per l'importazione delle tabelle
        Dim sqlStr As String

        ' Reused for every top-level table scan. Each section closes it before the next query
        ' reassigns it, and the failure paths close it before returning.
        Dim ris As DataAccess.cursore

        ' Despite its name, this flag means "a transaction is open". Every TransBegin is guarded
        ' by it, so at most one transaction is started. The commit at the end and the rollback in
        ' Catch also depend on it, because neither may run when nothing was begun.
        Dim g_errore As Boolean = False

        ' File rows are collected here and written with one Table_File_Save call, not inserted one
        ' by one.
        Dim elencoRecFile As New List(Of Record_File)
        ' Holds every converted SelezioneCriteri row, in source order (Codice, Riga), before they
        ' are split into groups.
        Dim elencoRecSelCr As New List(Of Record_SelezioneCriteri)
        ' Working buffer for one group of criteria that share the same codice. It is saved and
        ' cleared each time the codice changes.
        Dim elencoRecSelCrConv As New List(Of Record_SelezioneCriteri)
        ' Codice of the group currently being built in elencoRecSelCrConv. It starts at 0, so the
        ' first record with a nonzero codice opens a new group without saving anything.
        Dim dittaCorrente As Integer = 0

        ' Replacement date written into birth dates that come out as exactly 1/1/1900, in both
        ' Pazienti and CliAnagr. Example: a Data_Nasc of 1/1/1900 is stored as 1/1/1901.
        Dim data_2x As Date = #1/1/1901#
        Dim nota As String = ""
        ' Holds the table name and source code of the row being processed. The developer-only
        ' MsgBox shows it, both in the failure paths and in Catch, so it has to be set before any
        ' insert in a section.
        Dim errore As String = ""

        ' Every exit path, normal or failed, has to close conn. Before returning False after the
        ' transaction was opened, it also has to call _db.TransRollBack, so that no partial import
        ' stays in _db.
        Try
            recordNonImportati = 0

            ' The returned version selects the import path. -1 means the file could not be read as
            ' an archive. Only versions 61 to 99 get past the checks below.
            Dim versioneDB As Short = ApriFileAccess(conn, nomeFile, "was")

            ' An unreadable file is reported with its own message. No transaction exists yet, so
            ' closing the connection is the only cleanup needed.
            If versioneDB = -1 Then
                conn.Chiudi()

                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(19, "File non compatibile. Impossibile aprire"))
                Return False
            End If

            ' Versions below 20 and versions 20 to 60 are both refused with the same message. They
            ' are tested separately, but the outcome is identical.
            If versioneDB < 20 Then
                ' il file è troppo vecchio, lo scarto
                conn.Chiudi()

                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(5558, "Versione dell'archivio troppo vecchia"))
                Return False

            ElseIf versioneDB < 61 Then
                ' Example: a version of 45 fails the first test and passes this one, so the
                ' archive is closed and the user is told it is too old.
                conn.Chiudi()

                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(5558, "Versione dell'archivio troppo vecchia"))
                Return False


            ElseIf versioneDB >= 100 Then
                ' il file è nel formato 3x, va gestito con le apposite routine
                conn.Chiudi()

                ' Version 100 or higher is refused here and not converted. The message points the
                ' user to the other format.
                Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(5559, "L'archivio è nel formato di Sytebex 3.x."))
                Return False

            End If

            ' One step for passing the version check. After this, each source row, and each nested
            ' row for Rischi, VisiteEsami and DocRighe, advances the bar by one.
            MainMenu.ProgressBar_Incrementa()


            ' *************************** archivio ditte **********************************

            elencoDitte.Clear()
            elencoSottoDitte.Clear()
            ' All three maps start empty, so every parent reference inside this archive resolves
            ' only to rows inserted during this call.
            elencoPazienti.Clear()

            ' Sorting by Livello and then Codice is what lets CodPadre be remapped in one pass.
            ' When a parent sits at a lower Livello than its children, its new code is already in
            ' elencoDitte by the time a child row is reached.
            sqlStr = "SELECT * FROM CliDitte ORDER BY Livello, Codice"
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_ditta As New Record_Ditte

                Dim daImportare As Boolean = True
                rec_ditta.Reset(True)

                ' questa modifica deve rimanere così...
                ' non può però essere la chiave univoca
                ' in quanto potrebbero esserci più intestazioni ugualidella stessa ditta

                Dim codDitta As Integer
                ' The source Codice is kept apart from the record because the record receives a
                ' new code from the insert. This value becomes the dictionary key, and the
                ' existing comment notes it cannot be relied on as unique.
                codDitta = ris.campi("Codice").Valore

                ' Here and in every other section, any non-null CC value marks the record active
                ' ("S"). A null CC leaves whatever Reset(True) set.
                If ris.campi("CC").IsNull = False Then
                    rec_ditta.attivo = "S"
                End If

                errore = "CliDitte codice " & codDitta.ToString

                ' The production-cycle text is held in a separate table, CliCiclo, keyed on the
                ' same company code. Only the first matching row is used, and the inner cursor is
                ' closed before the main row is read further.
                sqlStr = "SELECT * FROM CliCiclo WHERE Codice = " & codDitta.ToString
                Dim ris2 As DataAccess.cursore = conn.Query(sqlStr)
                If ris2.Eof = False Then
                    If ris2.campi("Descrizio").IsNull = False Then
                        rec_ditta.cicloProd = ris2.campi("Descrizio").Valore.ToString
                    End If
                End If
                ris2.Chiudi()

                If ris.campi("Denominaz").IsNull = False Then
                    rec_ditta.ragSoc = ris.campi("Denominaz").Valore.ToString
                End If

                If ris.campi("Labor_Rif").IsNull = False Then
                    rec_ditta.codifica = ris.campi("Labor_Rif").Valore.ToString
                End If

                If ris.campi("Cod_Fiscal").IsNull = False Then
                    rec_ditta.cf = ris.campi("Cod_Fiscal").Valore.ToString
                End If

                If ris.campi("Part_Iva").IsNull = False Then
                    rec_ditta.pi = ris.campi("Part_Iva").Valore.ToString
                End If

                If ris.campi("Livello").IsNull = False Then
                    rec_ditta.livello = CType(ris.campi("livello").Valore, Integer)
                End If

                ' A parent code of 0 means no parent. A nonzero parent not yet imported, because
                ' it is missing or was rejected, is reset to 0, so the child is stored without a
                ' parent and is still imported.
                If ris.campi("CodPadre").IsNull = False Then
                    rec_ditta.codPadre = CType(ris.campi("CodPadre").Valore, Integer)
                    If rec_ditta.codPadre <> 0 Then
                        If elencoDitte.ContainsKey(rec_ditta.codPadre) = True Then
                            rec_ditta.codPadre = elencoDitte(rec_ditta.codPadre)
                        Else
                            rec_ditta.codPadre = 0
                        End If
                    End If
                End If

                If ris.campi("Via_Ditta").IsNull = False Then
                    rec_ditta.s_indirizzo = ris.campi("Via_Ditta").Valore.ToString
                End If

                If ris.campi("Com_Ditta").IsNull = False Then
                    rec_ditta.s_comune = ris.campi("Com_Ditta").Valore.ToString
                End If

                If ris.campi("Prv_Ditta").IsNull = False Then
                    rec_ditta.s_provincia = ris.campi("Prv_Ditta").Valore.ToString
                End If

                If ris.campi("Cap_Ditta").IsNull = False Then
                    rec_ditta.s_cap = ris.campi("Cap_Ditta").Valore.ToString
                End If

                If ris.campi("Tel_Ditta").IsNull = False Then
                    rec_ditta.s_telefono = ris.campi("Tel_Ditta").Valore.ToString
                End If

                If ris.campi("Fax_Ditta").IsNull = False Then
                    rec_ditta.s_fax = ris.campi("Fax_Ditta").Valore.ToString
                End If

                If ris.campi("CodcomDitt").IsNull = False Then
                    rec_ditta.s_codIstat = ris.campi("CodcomDitt").Valore.ToString
                End If


                If ris.campi("Via_Stabil").IsNull = False Then
                    rec_ditta.ul_indirizzo = ris.campi("Via_Stabil").Valore.ToString
                End If

                If ris.campi("Com_Stabil").IsNull = False Then
                    rec_ditta.ul_comune = ris.campi("Com_Stabil").Valore.ToString
                End If

                If ris.campi("Prv_Stabil").IsNull = False Then
                    rec_ditta.ul_provincia = ris.campi("Prv_Stabil").Valore.ToString
                End If

                If ris.campi("Cap_Stabil").IsNull = False Then
                    rec_ditta.ul_cap = ris.campi("Cap_Stabil").Valore.ToString
                End If

                If ris.campi("Tel_Stabil").IsNull = False Then
                    rec_ditta.ul_telefono = ris.campi("Tel_Stabil").Valore.ToString
                End If

                If ris.campi("Fax_Stabil").IsNull = False Then
                    rec_ditta.ul_fax = ris.campi("Fax_Stabil").Valore.ToString
                End If

                If ris.campi("CodComStab").IsNull = False Then
                    rec_ditta.ul_codIstat = ris.campi("CodComStab").Valore.ToString
                End If

                If ris.campi("Usl").IsNull = False Then
                    rec_ditta.ul_asl = ris.campi("Usl").Valore.ToString
                End If

                If ris.campi("Istat").IsNull = False Then
                    rec_ditta.codIstat = ris.campi("Istat").Valore.ToString
                End If

                If ris.campi("Settore").IsNull = False Then
                    rec_ditta.lavorazione = ris.campi("Settore").Valore.ToString
                End If

                If ris.campi("Tipo_Prod").IsNull = False Then
                    rec_ditta.voceInail = ris.campi("Tipo_Prod").Valore.ToString
                End If

                If ris.campi("Ateco").IsNull = False Then
                    rec_ditta.ateco = ris.campi("Ateco").Valore.ToString
                End If

                If ris.campi("Medico").IsNull = False Then
                    rec_ditta.med_nome = ris.campi("Medico").Valore.ToString
                End If

                If ris.campi("Med_Ind").IsNull = False Then
                    rec_ditta.med_indirizzo = ris.campi("Med_Ind").Valore.ToString
                End If

                If ris.campi("Med_Tel").IsNull = False Then
                    rec_ditta.med_telefono = ris.campi("Med_Tel").Valore.ToString
                End If

                If ris.campi("Med_Email").IsNull = False Then
                    rec_ditta.med_email = ris.campi("Med_Email").Valore.ToString
                End If

                If ris.campi("Med_CF").IsNull = False Then
                    rec_ditta.med_cf = ris.campi("Med_CF").Valore.ToString
                End If

                If ris.campi("Visite_Inizio").IsNull = False Then
                    rec_ditta.visite_inizio = CType(ris.campi("Visite_Inizio").Valore, Date)

                    ' Here and for every other date field, values earlier than 1/1/1800 are raised
                    ' to 1/1/1800. Example: 15/3/1750 becomes 1/1/1800, while 2/2/1999 is kept.
                    If rec_ditta.visite_inizio < #1/1/1800# Then rec_ditta.visite_inizio = #1/1/1800#
                End If

                If ris.campi("Visite_Period").IsNull = False Then
                    rec_ditta.visite_periodo = CType(ris.campi("Visite_Period").Valore, Short)
                End If

                If ris.campi("Visite_Compl").IsNull = False Then
                    rec_ditta.visite_complete = ris.campi("Visite_Compl").Valore.ToString
                End If

                If ris.campi("DatoreLav").IsNull = False Then
                    rec_ditta.datoreLav_nome = ris.campi("DatoreLav").Valore.ToString
                End If

                If ris.campi("Commenti").IsNull = False Then
                    rec_ditta.commenti = ris.campi("Commenti").Valore.ToString
                End If

                If ris.campi("Data_Mod").IsNull = False Then
                    rec_ditta.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                    If rec_ditta.mod_data < #1/1/1800# Then rec_ditta.mod_data = #1/1/1800#
                End If

                ' A company that fails DatiValidi is counted and never added to elencoDitte. As a
                ' result, its attachments, groups, tasks, visits and work-history references fall
                ' to 0 in the later sections.
                If rec_ditta.DatiValidi(False) = False Then
                    recordNonImportati += 1
                Else
                    ' This block is copied into every section. It begins the transaction on the
                    ' first record actually inserted, so an archive whose rows are all invalid
                    ' never opens one.
                    If g_errore = False Then
                        ' avvio la transazione
                        _db.TransBegin(True)
                        g_errore = True
                    End If

                    Dim newCodice As Integer = Table_Ditte_Insert(rec_ditta, False)
                    ' The insert routines report failure with a code of 0 or less. On failure, the
                    ' whole import is undone, including the rows from earlier sections, and the
                    ' cursors are closed before returning.
                    If newCodice <= 0 Then
                        _db.TransRollBack()
                        ris.Chiudi()
                        conn.Chiudi()

                        ' The failing table and code are shown only when CustPermesso grants
                        ' "sviluppo". Other users see only the False result.
                        If VersioniCustom.CustPermesso("sviluppo") = True Then
                            MsgBox("ERRORE IN: " & errore)
                        End If

                        Return False
                    Else
                        ' aggiorno il dizionario
                        elencoDitte.Add(codDitta, newCodice)
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ' Here elencoDitte is complete. Every following section that refers to a company
            ' relies on it.
            ris.Chiudi()


            ' *************************** archivio file delle ditte **********************************

            sqlStr = "SELECT * FROM DitteFile ORDER BY Codice"
            ' DitteFile rows carry a CodDitta that has to be resolved through elencoDitte. This is
            ' why this section follows CliDitte.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_file As New Record_Ditte_Allegati

                Dim daImportare As Boolean = True
                rec_file.Reset(True)

                Dim codFile As Integer

                codFile = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_file.attivo = "S"
                End If

                errore = "DitteFile codice " & codFile.ToString

                ' The three possible outcomes end the same way. A null CodDitta stays at the reset
                ' value, and 0 or an unmapped code becomes 0; in each case the check below rejects
                ' the row.
                If ris.campi("CodDitta").IsNull = False Then
                    rec_file.codDitta = CType(ris.campi("CodDitta").Valore, Integer)
                    If rec_file.codDitta <> 0 Then
                        If elencoDitte.ContainsKey(rec_file.codDitta) = True Then
                            rec_file.codDitta = elencoDitte(rec_file.codDitta)
                        Else
                            ' genero il record ma non lo importo
                            rec_file.codDitta = 0
                        End If
                    End If
                End If

                ' A row without a resolved company is counted once here and skipped entirely. None
                ' of its other fields are read.
                If rec_file.codDitta = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Descrizione").IsNull = False Then
                        rec_file.descrizione = ris.campi("Descrizione").Valore.ToString
                    End If

                    If ris.campi("File").IsNull = False Then
                        rec_file.nomeFile = ris.campi("File").Valore.ToString
                    End If

                    If ris.campi("Note").IsNull = False Then
                        rec_file.commenti = ris.campi("Note").Valore.ToString
                    End If


                    ' A row that is rejected after its fields have been filled is counted as well,
                    ' so one source row adds at most 1 to recordNonImportati.
                    If rec_file.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        ' The new attachment code is not stored anywhere, since no later section
                        ' refers to DitteFile codes.
                        Dim newCodice As Integer = Table_DitteAllegati_Insert(rec_file, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** archivio gruppi esami **********************************

            sqlStr = "SELECT * FROM DitteGruppi ORDER BY Codice"
            ' DitteGruppi has to be imported before CliAnLav, because the work history's CodGruppo
            ' is translated through elencoSottoDitte, which this loop fills.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_gruppo As New Record_Ditte_Gruppi

                Dim daImportare As Boolean = True
                rec_gruppo.Reset(True)

                Dim codGruppi As Integer

                codGruppi = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_gruppo.attivo = "S"
                End If

                errore = "DitteGruppi codice " & codGruppi.ToString

                If ris.campi("CodDitta").IsNull = False Then
                    rec_gruppo.codDitta = CType(ris.campi("CodDitta").Valore, Integer)
                    If rec_gruppo.codDitta <> 0 Then
                        If elencoDitte.ContainsKey(rec_gruppo.codDitta) = True Then
                            rec_gruppo.codDitta = elencoDitte(rec_gruppo.codDitta)
                        Else
                            ' genero il record ma non lo importo
                            rec_gruppo.codDitta = 0
                        End If
                    End If
                End If

                If rec_gruppo.codDitta = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Descrizione").IsNull = False Then
                        rec_gruppo.gruppo = ris.campi("Descrizione").Valore.ToString
                    End If

                    Dim k As Integer

                    ' Source columns Esame_1 to Esame_12 fill positions 0 to 11 of esami. Example:
                    ' Esame_3 goes to esami(2). A null column leaves the reset value at that
                    ' position.
                    For k = 1 To 12
                        If ris.campi("Esame_" & k.ToString).IsNull = False Then
                            rec_gruppo.esami(k - 1) = ris.campi("Esame_" & k.ToString).Valore.ToString
                        End If
                    Next

                    If ris.campi("Periodo").IsNull = False Then
                        rec_gruppo.periodo = CType(ris.campi("Periodo".ToString).Valore, Short)
                    End If

                    If ris.campi("DataInizio").IsNull = False Then
                        rec_gruppo.dataInizio = CType(ris.campi("DataInizio").Valore, Date)

                        If rec_gruppo.dataInizio < #1/1/1800# Then rec_gruppo.dataInizio = #1/1/1800#
                    End If


                    If ris.campi("Note").IsNull = False Then
                        rec_gruppo.commenti = ris.campi("Note").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_gruppo.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_gruppo.mod_data < #1/1/1800# Then rec_gruppo.mod_data = #1/1/1800#
                    End If


                    If rec_gruppo.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        ' If this fails, the function returns before the mapping below is added.
                        ' Only groups that were actually inserted can therefore be referenced
                        ' later.
                        Dim newCodice As Integer = Table_DitteGruppi_Insert(rec_gruppo, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If

                        ' aggiorno il dizionario
                        elencoSottoDitte.Add(codGruppi, newCodice)
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** archivio mansioni **********************************

            sqlStr = "SELECT * FROM CliSorve ORDER BY Codice"
            ' Each CliSorve row is inserted as a company task. Its Rischi rows of type 'D' are
            ' then copied right after it, so that they can point to the task's new code.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_mans As New Record_Ditte_Mansioni

                Dim daImportare As Boolean = True
                rec_mans.Reset(True)

                Dim codMans As Integer

                codMans = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_mans.attivo = "S"
                End If

                errore = "CliSorve codice " & codMans.ToString

                If ris.campi("CodDitta").IsNull = False Then
                    rec_mans.codDitta = CType(ris.campi("CodDitta").Valore, Integer)
                    If rec_mans.codDitta <> 0 Then
                        If elencoDitte.ContainsKey(rec_mans.codDitta) = True Then
                            rec_mans.codDitta = elencoDitte(rec_mans.codDitta)
                        Else
                            ' genero il record ma non lo importo
                            rec_mans.codDitta = 0
                        End If
                    End If
                End If

                If rec_mans.codDitta = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Desc_Mans").IsNull = False Then
                        rec_mans.mansione = ris.campi("Desc_Mans").Valore.ToString
                    End If

                    If ris.campi("Istat_Mans").IsNull = False Then
                        rec_mans.voceInail = ris.campi("Istat_Mans").Valore.ToString
                    End If


                    Dim k As Integer

                    ' The same loop index pairs each exam with its period. Esame_k goes to
                    ' esami(k-1) and Sett_k to periodi(k-1), for k from 1 to 12.
                    For k = 1 To 12
                        If ris.campi("Esame_" & k.ToString).IsNull = False Then
                            rec_mans.esami(k - 1) = ris.campi("Esame_" & k.ToString).Valore.ToString
                        End If

                        If ris.campi("Sett_" & k.ToString).IsNull = False Then
                            rec_mans.periodi(k - 1) = CType(ris.campi("Sett_" & k.ToString).Valore, Short)
                        End If
                    Next

                    If ris.campi("Note_1").IsNull = False Then
                        rec_mans.commenti = ris.campi("Note_1").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_mans.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_mans.mod_data < #1/1/1800# Then rec_mans.mod_data = #1/1/1800#
                    End If

                    If rec_mans.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        ' newCodice has to be known before the nested Rischi loop, because every
                        ' copied risk is linked to it and not to the source code.
                        Dim newCodice As Integer = Table_DitteMansioni_Insert(rec_mans, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If

                        ' devo aggiornare i rischi della mansione nella tabella dei rischi
                        sqlStr = "SELECT * FROM Rischi WHERE Tipo = 'D' AND Codice = " & codMans.ToString
                        ' The risks are selected by the source task code and the 'D' type, then
                        ' ordered by Progressivo, so they are inserted in their original sequence.
                        sqlStr = sqlStr & " ORDER BY Progressivo"
                        Dim ris2 As DataAccess.cursore = conn.Query(sqlStr)

                        Do Until ris2.Eof
                            Dim recRischio As New Record_Rischi
                            Dim k1 As Integer

                            recRischio.Reset(True)

                            recRischio.progressivo = ris2.campi("Progressivo").Valore

                            ' Only rows with a positive Progressivo are copied. Any other value
                            ' skips the row without adding to recordNonImportati, though the
                            ' progress bar still advances.
                            If recRischio.progressivo > 0 Then
                                ' The source Codice is replaced by the new task code, and the type
                                ' is set explicitly so the row keeps its 'D' classification.
                                recRischio.codice = newCodice
                                recRischio.tipo = "D"

                                If ris2.campi("Rischio").IsNull = False Then
                                    recRischio.rischio = ris2.campi("Rischio").Valore.ToString
                                End If

                                If ris2.campi("Misura").IsNull = False Then
                                    recRischio.misura = CType(ris2.campi("Misura").Valore, Double)
                                End If

                                If ris2.campi("UM").IsNull = False Then
                                    recRischio.um = ris2.campi("UM").Valore.ToString
                                End If

                                If ris2.campi("Stima").IsNull = False Then
                                    recRischio.stima = ris2.campi("Stima").Valore.ToString
                                End If

                                If ris2.campi("Data").IsNull = False Then
                                    recRischio.data = CType(ris2.campi("Data").Valore, Date)

                                    If recRischio.data < #1/1/1800# Then recRischio.data = #1/1/1800#
                                End If

                                If ris2.campi("TipoAgente").IsNull = False Then
                                    recRischio.tipoAgente = ris2.campi("TipoAgente").Valore.ToString
                                End If

                                ' Each of the twelve columns in a group (NCas_k, QtaAnno_k, UM_k,
                                ' Metodo_k, Tempo_k, Inizio_k and Fine_k) is written to index k-1
                                ' of its array. The two dates in the group are clamped to 1/1/1800
                                ' like every other date.
                                For k1 = 1 To 12
                                    If ris2.campi("NCas_" & k1.ToString).IsNull = False Then
                                        recRischio.nCas(k1 - 1) = ris2.campi("NCas_" & k1.ToString).Valore.ToString
                                    End If


                                    If ris2.campi("QtaAnno_" & k1.ToString).IsNull = False Then
                                        recRischio.qtaAnno(k1 - 1) = CType(ris2.campi("QtaAnno_" & k1.ToString).Valore, Double)
                                    End If

                                    If ris2.campi("UM_" & k1.ToString).IsNull = False Then
                                        recRischio.umN(k1 - 1) = ris2.campi("UM_" & k1.ToString).Valore.ToString
                                    End If

                                    If ris2.campi("Metodo_" & k1.ToString).IsNull = False Then
                                        recRischio.metodo(k1 - 1) = ris2.campi("Metodo_" & k1.ToString).Valore.ToString
                                    End If

                                    If ris2.campi("Tempo_" & k1.ToString).IsNull = False Then
                                        recRischio.tempo(k1 - 1) = ris2.campi("Tempo_" & k1.ToString).Valore.ToString
                                    End If

                                    If ris2.campi("Inizio_" & k1.ToString).IsNull = False Then
                                        recRischio.inizio(k1 - 1) = CType(ris2.campi("Inizio_" & k1.ToString).Valore, Date)
                                        If recRischio.inizio(k1 - 1) < #1/1/1800# Then recRischio.inizio(k1 - 1) = #1/1/1800#
                                    End If

                                    If ris2.campi("Fine_" & k1.ToString).IsNull = False Then
                                        recRischio.fine(k1 - 1) = CType(ris2.campi("Fine_" & k1.ToString).Valore, Date)
                                        If recRischio.fine(k1 - 1) < #1/1/1800# Then recRischio.fine(k1 - 1) = #1/1/1800#
                                    End If

                                Next

                                If ris2.campi("Note").IsNull = False Then
                                    recRischio.commenti = ris2.campi("Note").Valore.ToString
                                End If

                                If ris2.campi("Cancerogeno").IsNull = False Then
                                    recRischio.isCancerogeno = ris2.campi("Cancerogeno").Valore.ToString
                                End If

                                If ris2.campi("Chimico").IsNull = False Then
                                    recRischio.isChimico = ris2.campi("Chimico").Valore.ToString
                                End If

                                ' A rejected risk is counted, but the task it belongs to stays
                                ' imported.
                                If recRischio.DatiValidi(False, False) = False Then
                                    recordNonImportati += 1
                                Else
                                    ' No TransBegin here, because the parent task insert above has
                                    ' already opened the transaction.
                                    Dim newCodice2 As Integer = Table_Rischi_Insert(recRischio, False)
                                    If newCodice2 <= 0 Then
                                        _db.TransRollBack()
                                        ris.Chiudi()
                                        conn.Chiudi()

                                        If VersioniCustom.CustPermesso("sviluppo") = True Then
                                            MsgBox("ERRORE IN: " & errore)
                                        End If

                                        Return False
                                    End If
                                End If
                            End If

                            ' The bar advances once for each risk row and once more for the task
                            ' itself, after the risk loop ends.
                            MainMenu.ProgressBar_Incrementa()

                            ris2.MoveNext()
                        Loop
                        ris2.Chiudi()

                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** archivio sopralluoghi (visite) **********************************

            sqlStr = "SELECT * FROM DitteVisite ORDER BY Codice"
            ' DitteVisite rows are site visits attached to a company, resolved through elencoDitte
            ' with the same reject rule as the other company children.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_sopral As New Record_Ditte_Sopralluoghi

                Dim daImportare As Boolean = True
                rec_sopral.Reset(True)

                Dim codSopral As Integer

                codSopral = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_sopral.attivo = "S"
                End If

                errore = "DitteVisite codice " & codSopral.ToString

                If ris.campi("CodDitta").IsNull = False Then
                    rec_sopral.codDitta = CType(ris.campi("CodDitta").Valore, Integer)
                    If rec_sopral.codDitta <> 0 Then
                        If elencoDitte.ContainsKey(rec_sopral.codDitta) = True Then
                            rec_sopral.codDitta = elencoDitte(rec_sopral.codDitta)
                        Else
                            ' genero il record ma non lo importo
                            rec_sopral.codDitta = 0
                        End If
                    End If
                End If

                If rec_sopral.codDitta = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("DataVisita").IsNull = False Then
                        rec_sopral.dataVisita = CType(ris.campi("DataVisita").Valore, Date)

                        If rec_sopral.dataVisita < #1/1/1800# Then rec_sopral.dataVisita = #1/1/1800#
                    End If

                    If ris.campi("UnitaProd").IsNull = False Then
                        rec_sopral.unitaProd = ris.campi("UnitaProd").Valore.ToString
                    End If

                    If ris.campi("Durata").IsNull = False Then
                        rec_sopral.durata = CType(ris.campi("Durata".ToString).Valore, Short)
                    End If

                    If ris.campi("Accompagnato").IsNull = False Then
                        rec_sopral.accompagnato = ris.campi("Accompagnato").Valore.ToString
                    End If


                    Dim k As Integer

                    ' Reparto1 to Reparto6 and Osserva1 to Osserva6 fill indices 0 to 5 of their
                    ' arrays. The column names have no underscore, unlike the Esame_ columns.
                    For k = 1 To 6
                        If ris.campi("Reparto" & k.ToString).IsNull = False Then
                            rec_sopral.reparto(k - 1) = ris.campi("Reparto" & k.ToString).Valore.ToString
                        End If

                        If ris.campi("Osserva" & k.ToString).IsNull = False Then
                            rec_sopral.osserva(k - 1) = ris.campi("Osserva" & k.ToString).Valore.ToString
                        End If
                    Next


                    If ris.campi("Partecipanti").IsNull = False Then
                        rec_sopral.partecipanti = ris.campi("Partecipanti").Valore.ToString
                    End If

                    If ris.campi("Modifiche").IsNull = False Then
                        rec_sopral.modifiche = ris.campi("Modifiche").Valore.ToString
                    End If

                    If ris.campi("Igiene").IsNull = False Then
                        rec_sopral.igiene = ris.campi("Igiene").Valore.ToString
                    End If

                    If ris.campi("Condizioni").IsNull = False Then
                        rec_sopral.condizioni = ris.campi("Condizioni").Valore.ToString
                    End If

                    If ris.campi("Aggiornamenti").IsNull = False Then
                        rec_sopral.aggiornamenti = ris.campi("Aggiornamenti").Valore.ToString
                    End If


                    If ris.campi("Note").IsNull = False Then
                        rec_sopral.commenti = ris.campi("Note").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_sopral.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_sopral.mod_data < #1/1/1800# Then rec_sopral.mod_data = #1/1/1800#
                    End If


                    If rec_sopral.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        ' The new code is not kept, since nothing later in the import refers to
                        ' DitteVisite.
                        Dim newCodice As Integer = Table_DitteSopralluoghi_Insert(rec_sopral, False)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()



            ' *************************** archivio pazienti **********************************

            sqlStr = "SELECT * FROM Pazienti ORDER BY Codice"
            ' A Pazienti row only carries links. The name, fiscal code, sex and dates are read
            ' from the CliAnagr row whose Codice equals MaxAnagr.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_paz As New Record_Lav

                Dim daImportare As Boolean = True
                Dim codAnagr As Integer = 0

                rec_paz.Reset(True)

                Dim codPaziente As Integer

                ' A null or zero MaxAnagr leaves codAnagr at 0. The row is then skipped below
                ' without being counted as not imported.
                If ris.campi("MaxAnagr").IsNull = False Then
                    codAnagr = CType(ris.campi("MaxAnagr").Valore, Integer)
                End If

                If codAnagr = 0 Then daImportare = False


                If daImportare = True Then
                    ' The source patient code is read only for rows that will be looked up, and
                    ' later becomes the key in elencoPazienti.
                    codPaziente = ris.campi("Codice").Valore

                    If ris.campi("CC").IsNull = False Then
                        rec_paz.attivo = "S"
                    End If

                    errore = "Pazienti codice " & codPaziente.ToString

                    sqlStr = "SELECT Cod_Fiscal, Nome, Sesso, Data_Nasc, Data_Mod"
                    sqlStr = sqlStr & " FROM CliAnagr WHERE Codice = " & codAnagr.ToString

                    Dim ris2 As DataAccess.cursore
                    ' If no CliAnagr row matches MaxAnagr, the patient is skipped silently. The
                    ' inner cursor is still closed afterwards.
                    ris2 = conn.Query(sqlStr)

                    If ris2.Eof = True Then
                        daImportare = False

                    Else
                        If ris2.campi("Cod_Fiscal").IsNull = False Then
                            rec_paz.cf = ris2.campi("Cod_Fiscal").Valore.ToString
                        End If

                        If ris2.campi("Nome").IsNull = False Then
                            rec_paz.nome = ris2.campi("Nome").Valore.ToString
                        End If

                        ' This field is not checked for null. Only a value equal to "F" after
                        ' upper-casing changes sex; any other value leaves the default from
                        ' Reset(True).
                        If ris2.campi("Sesso").Valore.ToString.ToUpper = "F" Then
                            rec_paz.sesso = "F"
                        End If

                        If ris2.campi("Data_Nasc").IsNull = False Then
                            rec_paz.n_data = CType(ris2.campi("Data_Nasc").Valore, Date)

                            If rec_paz.n_data < #1/1/1800# Then rec_paz.n_data = #1/1/1800#
                        End If

                        ' This check runs whether or not Data_Nasc was null. Example: if Reset
                        ' left n_data at 1/1/1900, it also becomes data_2x.
                        If rec_paz.n_data = #1/1/1900# Then rec_paz.n_data = data_2x

                        If ris2.campi("Data_Mod").IsNull = False Then
                            rec_paz.mod_data = CType(ris2.campi("Data_Mod").Valore, Date)

                            If rec_paz.mod_data < #1/1/1800# Then rec_paz.mod_data = #1/1/1800#
                        End If
                    End If

                    ris2.Chiudi()
                End If

                If daImportare = True Then
                    ' The second DatiValidi argument is True here, unlike in the company sections.
                    ' Its effect depends on DatiValidi itself.
                    If rec_paz.DatiValidi(False, True) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        ' When this succeeds, the source code maps to the new worker code, so
                        ' every following Cli* table can attach its rows to that worker.
                        Dim newCodice As Integer = Table_Lav_Insert(rec_paz, False)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If

                        ' aggiorno il dizionario
                        elencoPazienti.Add(codPaziente, newCodice)
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** anagrafica paziente (parte 1) **********************************

            sqlStr = "SELECT * FROM CliAnagr ORDER BY Codice"
            ' Every CliAnagr row is inserted as an anagraphic record, whether or not it was used
            ' by Pazienti. This section can also add entries to elencoPazienti for CodPaz values
            ' that the Pazienti section did not map.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_ana As New Record_Lav_Anagrafica
                Dim daImportare As Boolean = True
                Dim daImportarePaziente As Boolean = False
                Dim codLavor As Integer = 0

                rec_ana.Reset(True)

                Dim codAnagr As Integer

                codAnagr = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_ana.attivo = "S"
                End If

                errore = "CliAnagr codice " & codAnagr.ToString


                ' codLavor keeps the original CodPaz, because rec_ana.codLav is overwritten with
                ' the mapped value. The original is still needed as the dictionary key if a new
                ' mapping has to be recorded below.
                If ris.campi("CodPaz").IsNull = False Then
                    codLavor = CType(ris.campi("CodPaz").Valore, Integer)
                    rec_ana.codLav = codLavor
                    If rec_ana.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_ana.codLav) = True Then
                            rec_ana.codLav = elencoPazienti(rec_ana.codLav)
                        Else
                            ' poiché non trovo la corrispondenza
                            rec_ana.codLav = 0
                        End If
                    End If
                End If

                ' A record with no mapped worker, whether CodPaz was null, 0 or unknown, is still
                ' imported. This flag only asks for the worker code to be read back after the
                ' insert.
                If rec_ana.codLav = 0 Then daImportarePaziente = True


                If daImportare = True Then
                    If ris.campi("Cod_Fiscal").IsNull = False Then
                        rec_ana.cf = ris.campi("Cod_Fiscal").Valore.ToString
                    End If

                    If ris.campi("Nome").IsNull = False Then
                        rec_ana.nome = ris.campi("Nome").Valore.ToString
                    End If

                    If ris.campi("Sesso").Valore.ToString.ToUpper = "F" Then
                        rec_ana.sesso = "F"
                    End If

                    If ris.campi("Data_Nasc").IsNull = False Then
                        rec_ana.n_data = CType(ris.campi("Data_Nasc").Valore, Date)

                        If rec_ana.n_data < #1/1/1800# Then rec_ana.n_data = #1/1/1800#
                    End If

                    If rec_ana.n_data = #1/1/1900# Then rec_ana.n_data = data_2x

                    If ris.campi("Com_Nasc").IsNull = False Then
                        rec_ana.n_comune = ris.campi("Com_Nasc").Valore.ToString
                    End If

                    If ris.campi("Prov_Nasc").IsNull = False Then
                        rec_ana.n_prov = ris.campi("Prov_Nasc").Valore.ToString
                    End If


                    If ris.campi("Recapito").IsNull = False Then
                        rec_ana.recapito = ris.campi("Recapito").Valore.ToString
                    End If

                    If ris.campi("Indirizzo").IsNull = False Then
                        rec_ana.res_indirizzo = ris.campi("Indirizzo").Valore.ToString
                    End If

                    If ris.campi("Com_Resid").IsNull = False Then
                        rec_ana.res_comune = ris.campi("Com_Resid").Valore.ToString
                    End If

                    If ris.campi("Prov_Resid").IsNull = False Then
                        rec_ana.res_provincia = ris.campi("Prov_Resid").Valore.ToString
                    End If

                    If ris.campi("CAP").IsNull = False Then
                        rec_ana.res_cap = ris.campi("CAP").Valore.ToString
                    End If

                    If ris.campi("Telefono").IsNull = False Then
                        rec_ana.res_telefono = ris.campi("Telefono").Valore.ToString
                    End If


                    If ris.campi("Data_1avis").IsNull = False Then
                        rec_ana.dataAssunzione = CType(ris.campi("Data_1avis").Valore, Date)

                        If rec_ana.dataAssunzione < #1/1/1800# Then rec_ana.dataAssunzione = #1/1/1800#
                    End If

                    If ris.campi("Matricola").IsNull = False Then
                        rec_ana.matricola = ris.campi("Matricola").Valore.ToString
                    End If


                    If ris.campi("Medico_Nome").IsNull = False Then
                        rec_ana.med_nome = ris.campi("Medico_Nome").Valore.ToString
                    End If

                    If ris.campi("Medico_Ind").IsNull = False Then
                        rec_ana.med_indirizzo = ris.campi("Medico_Ind").Valore.ToString
                    End If

                    If ris.campi("Medico_Tel").IsNull = False Then
                        rec_ana.med_telefono = ris.campi("Medico_Tel").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_ana.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_ana.mod_data < #1/1/1800# Then rec_ana.mod_data = #1/1/1800#
                    End If

                    If rec_ana.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        ' The third argument, True, is passed only here and in the CliAnLav
                        ' insert. The record is then read back by code, because that is where the
                        ' worker code it ended up with can be found.
                        Dim newCodice As Integer = Table_LavAnagrafica_Insert(rec_ana, False, True)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If

                        ' Example: CodPaz 57 is missing from elencoPazienti, so codLav is 0. After
                        ' the insert, the read-back record has codLav 812, so 57 → 812 is added,
                        ' and later CliFile or Visite rows with CodPaz 57 attach to worker 812.
                        If daImportarePaziente = True Then
                            ' leggo il record appena inserito
                            Dim newreco As Record_Lav_Anagrafica = Table_LavAnagrafica_Get(newCodice, False)

                            ' No mapping is added when the source CodPaz was 0 or null, or when
                            ' the inserted record has no worker code. Rows that refer to it are
                            ' then rejected in the later sections.
                            If newreco.codLav <> 0 AndAlso codLavor <> 0 Then
                                elencoPazienti.Add(codLavor, newreco.codLav)
                            End If
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** archivio allegati paziente **********************************

            sqlStr = "SELECT * FROM CliFile ORDER BY Codice"
            ' CliFile attachments depend only on elencoPazienti. A row whose CodPaz is unmapped is
            ' counted and skipped.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_file As New Record_Lav_Allegati

                Dim daImportare As Boolean = True
                rec_file.Reset(True)

                Dim codFile As Integer

                codFile = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_file.attivo = "S"
                End If

                errore = "CliFile codice " & codFile.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_file.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_file.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_file.codLav) = True Then
                            rec_file.codLav = elencoPazienti(rec_file.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_file.codLav = 0
                        End If
                    End If
                End If

                ' A null, zero or unknown CodPaz all end here at 0. The row is counted once and
                ' none of its other fields are read.
                If rec_file.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Descrizione").IsNull = False Then
                        rec_file.descrizione = ris.campi("Descrizione").Valore.ToString
                    End If

                    If ris.campi("File").IsNull = False Then
                        rec_file.nomeFile = ris.campi("File").Valore.ToString
                    End If

                    If ris.campi("Note").IsNull = False Then
                        rec_file.commenti = ris.campi("Note").Valore.ToString
                    End If


                    If rec_file.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavAllegati_Insert(rec_file, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** archivio foto paziente **********************************

            sqlStr = "SELECT * FROM CliFoto ORDER BY Codice"
            ' CliFoto rows are stored with the same record type and insert routine as CliFile.
            ' Photos and attachments therefore end up together, and only errore tells them apart.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_file As New Record_Lav_Allegati

                Dim daImportare As Boolean = True
                rec_file.Reset(True)

                Dim codFile As Integer

                codFile = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_file.attivo = "S"
                End If

                errore = "CliFoto codice " & codFile.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_file.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_file.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_file.codLav) = True Then
                            rec_file.codLav = elencoPazienti(rec_file.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_file.codLav = 0
                        End If
                    End If
                End If

                If rec_file.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Descrizione").IsNull = False Then
                        rec_file.descrizione = ris.campi("Descrizione").Valore.ToString
                    End If

                    If ris.campi("File").IsNull = False Then
                        rec_file.nomeFile = ris.campi("File").Valore.ToString
                    End If

                    If ris.campi("Note").IsNull = False Then
                        rec_file.commenti = ris.campi("Note").Valore.ToString
                    End If


                    If rec_file.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavAllegati_Insert(rec_file, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** archivio anamnesi familiare paziente **********************************

            sqlStr = "SELECT * FROM CliAnFam ORDER BY Codice"
            ' From here to CliVacc, every section is a table keyed by patient, resolved through
            ' elencoPazienti with the same count-and-skip rule for unmapped CodPaz.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_anfam As New Record_Lav_AnamFam

                Dim daImportare As Boolean = True
                rec_anfam.Reset(True)

                Dim codAnamFam As Integer

                codAnamFam = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_anfam.attivo = "S"
                End If

                errore = "CliAnFam codice " & codAnamFam.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_anfam.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_anfam.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_anfam.codLav) = True Then
                            rec_anfam.codLav = elencoPazienti(rec_anfam.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_anfam.codLav = 0
                        End If
                    End If
                End If

                If rec_anfam.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Eredopatie").IsNull = False Then
                        rec_anfam.eredopatie = ris.campi("Eredopatie").Valore.ToString
                    End If

                    If ris.campi("PatolPat01").IsNull = False Then
                        rec_anfam.padre_patologia1 = ris.campi("PatolPat01").Valore.ToString
                    End If

                    If ris.campi("PatolPat02").IsNull = False Then
                        rec_anfam.padre_patologia2 = ris.campi("PatolPat02").Valore.ToString
                    End If

                    ' Ages of death are converted to Integer directly. A non-numeric value would
                    ' throw and roll back the whole import, since this field has no IsNumeric
                    ' guard.
                    If ris.campi("DecesPater").IsNull = False Then
                        rec_anfam.padre_etaDecesso = CType(ris.campi("DecesPater").Valore, Integer)
                    End If

                    If ris.campi("CausDecPat").IsNull = False Then
                        rec_anfam.padre_causaDecesso = ris.campi("CausDecPat").Valore.ToString
                    End If

                    If ris.campi("PatolMat01").IsNull = False Then
                        rec_anfam.madre_patologia1 = ris.campi("PatolMat01").Valore.ToString
                    End If

                    If ris.campi("PatolMat02").IsNull = False Then
                        rec_anfam.madre_patologia2 = ris.campi("PatolMat02").Valore.ToString
                    End If

                    If ris.campi("DecesMater").IsNull = False Then
                        rec_anfam.madre_etaDecesso = CType(ris.campi("DecesMater").Valore, Integer)
                    End If

                    If ris.campi("CausDecMat").IsNull = False Then
                        rec_anfam.madre_causaDecesso = ris.campi("CausDecMat").Valore.ToString
                    End If

                    If ris.campi("Collater01").IsNull = False Then
                        rec_anfam.collaterale1 = ris.campi("Collater01").Valore.ToString
                    End If

                    If ris.campi("Col01Pat01").IsNull = False Then
                        rec_anfam.collaterale1_patologia1 = ris.campi("Col01Pat01").Valore.ToString
                    End If

                    If ris.campi("Col01Pat02").IsNull = False Then
                        rec_anfam.collaterale1_patologia2 = ris.campi("Col01Pat02").Valore.ToString
                    End If

                    If ris.campi("Collater02").IsNull = False Then
                        rec_anfam.collaterale2 = ris.campi("Collater02").Valore.ToString
                    End If

                    If ris.campi("Col02Pat01").IsNull = False Then
                        rec_anfam.collaterale2_patologia1 = ris.campi("Col02Pat01").Valore.ToString
                    End If

                    If ris.campi("Col02Pat02").IsNull = False Then
                        rec_anfam.collaterale2_patologia2 = ris.campi("Col02Pat02").Valore.ToString
                    End If

                    If ris.campi("Collater03").IsNull = False Then
                        rec_anfam.collaterale3 = ris.campi("Collater03").Valore.ToString
                    End If

                    If ris.campi("Col03Pat01").IsNull = False Then
                        rec_anfam.collaterale3_patologia1 = ris.campi("Col03Pat01").Valore.ToString
                    End If

                    If ris.campi("Col03Pat02").IsNull = False Then
                        rec_anfam.collaterale3_patologia2 = ris.campi("Col03Pat02").Valore.ToString
                    End If

                    If ris.campi("Collater04").IsNull = False Then
                        rec_anfam.collaterale4 = ris.campi("Collater04").Valore.ToString
                    End If

                    If ris.campi("Col04Pat01").IsNull = False Then
                        rec_anfam.collaterale4_patologia1 = ris.campi("Col04Pat01").Valore.ToString
                    End If

                    If ris.campi("Col04Pat02").IsNull = False Then
                        rec_anfam.collaterale4_patologia2 = ris.campi("Col04Pat02").Valore.ToString
                    End If

                    If ris.campi("NoteAnFam").IsNull = False Then
                        rec_anfam.commenti = ris.campi("NoteAnFam").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_anfam.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_anfam.mod_data < #1/1/1800# Then rec_anfam.mod_data = #1/1/1800#
                    End If

                    If rec_anfam.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavAnamFam_Insert(rec_anfam, False)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** archivio anamnesi fisiologica paziente **********************************

            sqlStr = "SELECT * FROM CliAnFis ORDER BY Codice"
            ' CliAnFis holds physiological history. Several of its source fields are normalised to
            ' S, or to single letters, before they are stored.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_anfis As New Record_Lav_AnamFis

                Dim daImportare As Boolean = True
                rec_anfis.Reset(True)

                Dim codAnamFis As Integer

                codAnamFis = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_anfis.attivo = "S"
                End If

                errore = "CliAnFis codice " & codAnamFis.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_anfis.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_anfis.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_anfis.codLav) = True Then
                            rec_anfis.codLav = elencoPazienti(rec_anfis.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_anfis.codLav = 0
                        End If
                    End If
                End If

                If rec_anfis.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Parto").IsNull = False Then
                        rec_anfis.parto = ris.campi("Parto").Valore.ToString
                    End If

                    If ris.campi("Sviluppo").IsNull = False Then
                        rec_anfis.sviluppo = ris.campi("Sviluppo").Valore.ToString
                    End If

                    If ris.campi("Scolarita").IsNull = False Then
                        rec_anfis.scolarita = ris.campi("Scolarita").Valore.ToString
                    End If


                    If ris.campi("Serv_Milit").IsNull = False Then
                        Dim txt As String = ris.campi("Serv_Milit").Valore.ToString.ToUpper
                        ' Only the three codes A, N and E, compared after upper-casing, are kept.
                        ' Any other text leaves servMilit at its reset value. Example: "n" is
                        ' stored as "N", while "X" is dropped.
                        If txt = "A" Or txt = "N" Or txt = "E" Then
                            rec_anfis.servMilit = txt
                        End If
                    End If

                    If ris.campi("Att_Fis").IsNull = False Then
                        ' The yes/no columns in this section, such as Att_Fis and Mest_Disme, set
                        ' "S" only for an "S" value. Any other value keeps the reset default.
                        If ris.campi("Att_Fis").Valore.ToString.ToUpper = "S" Then
                            rec_anfis.attFis = "S"
                        End If
                    End If

                    If ris.campi("Tipo_Att").IsNull = False Then
                        rec_anfis.attFisTipo = ris.campi("Tipo_Att").Valore.ToString
                    End If


                    If ris.campi("Menar_Anni").IsNull = False Then
                        rec_anfis.menarca = CType(ris.campi("Menar_Anni").Valore, Integer)
                    End If

                    If ris.campi("Ciclo_Mest").IsNull = False Then
                        rec_anfis.ciclo = ris.campi("Ciclo_Mest").Valore.ToString
                    End If

                    If ris.campi("Mest_Disme").IsNull = False Then
                        If ris.campi("Mest_Disme").Valore.ToString.ToUpper = "S" Then
                            rec_anfis.dismenorrea = "S"
                        End If
                    End If

                    If ris.campi("Note_Ciclo").IsNull = False Then
                        rec_anfis.noteCiclo = ris.campi("Note_Ciclo").Valore.ToString
                    End If


                    If ris.campi("Anamn_Oste").IsNull = False Then
                        Dim txt2 As String = ris.campi("Anamn_Oste").Valore.ToString

                        ' The obstetric history has to be exactly four characters, one per field.
                        ' Each character is stored only if it is numeric. Example: "2101" gives 2,
                        ' 1, 0 and 1, while "21x1" leaves the third field at its reset value. Any
                        ' other length is ignored.
                        If txt2.Length = 4 Then
                            If IsNumeric(txt2.Substring(0, 1)) = True Then
                                rec_anfis.anamOstetrica1 = CType(txt2.Substring(0, 1), Integer)
                            End If

                            If IsNumeric(txt2.Substring(1, 1)) = True Then
                                rec_anfis.anamOstetrica2 = CType(txt2.Substring(1, 1), Integer)
                            End If

                            If IsNumeric(txt2.Substring(2, 1)) = True Then
                                rec_anfis.anamOstetrica3 = CType(txt2.Substring(2, 1), Integer)
                            End If

                            If IsNumeric(txt2.Substring(3, 1)) = True Then
                                rec_anfis.anamOstetrica4 = CType(txt2.Substring(3, 1), Integer)
                            End If
                        End If
                    End If


                    If ris.campi("Tip_Menopa").IsNull = False Then
                        rec_anfis.menop_tipo = ris.campi("Tip_Menopa").Valore.ToString
                    End If

                    If ris.campi("Menop_Anni").IsNull = False Then
                        rec_anfis.menop_anni = CType(ris.campi("Menop_Anni").Valore, Integer)
                    End If

                    If ris.campi("Menop_Dist").IsNull = False Then
                        rec_anfis.menop_disturbi = ris.campi("Menop_Dist").Valore.ToString
                    End If


                    If ris.campi("Note_Serv").IsNull = False Then
                        rec_anfis.commenti = ris.campi("Note_Serv").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_anfis.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_anfis.mod_data < #1/1/1800# Then rec_anfis.mod_data = #1/1/1800#
                    End If

                    If rec_anfis.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavAnamFis_Insert(rec_anfis, False)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** anamnesi lavorativa: storia lavorativa paziente **********************************

            sqlStr = "SELECT * FROM CliAnLav ORDER BY Codice"
            ' CliAnLav work history entries refer to a worker, a company and a group. Each one
            ' also brings its own Rischi rows of type 'L', which are copied after the entry is
            ' inserted.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_anlav As New Record_Lav_AnamLav

                Dim daImportare As Boolean = True
                rec_anlav.Reset(True)

                Dim codStrLavor As Integer

                codStrLavor = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_anlav.attivo = "S"
                End If

                errore = "CliAnLav codice " & codStrLavor.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_anlav.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_anlav.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_anlav.codLav) = True Then
                            rec_anlav.codLav = elencoPazienti(rec_anlav.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_anlav.codLav = 0
                        End If
                    End If
                End If

                If rec_anlav.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("DataInizio").IsNull = False Then
                        rec_anlav.inizio = CType(ris.campi("DataInizio").Valore, Date)
                    End If

                    ' This clamp sits outside the null check, so it also raises a reset default
                    ' that is earlier than 1/1/1800.
                    If rec_anlav.inizio < #1/1/1800# Then rec_anlav.inizio = #1/1/1800#

                    If ris.campi("Data_Fine").IsNull = False Then
                        rec_anlav.fine = CType(ris.campi("Data_Fine").Valore, Date)

                        If rec_anlav.fine < #1/1/1800# Then rec_anlav.fine = #1/1/1800#
                    End If


                    ' An unmapped or zero company becomes 0. Unlike in the company child tables,
                    ' this does not reject the row; the text fallback below is used instead.
                    If ris.campi("CodDitta").IsNull = False Then
                        rec_anlav.codDitta = CType(ris.campi("CodDitta").Valore, Integer)

                        If rec_anlav.codDitta <> 0 Then
                            If elencoDitte.ContainsKey(rec_anlav.codDitta) = True Then
                                rec_anlav.codDitta = elencoDitte(rec_anlav.codDitta)
                            Else
                                rec_anlav.codDitta = 0
                            End If
                        End If
                    End If

                    If rec_anlav.codDitta = 0 Then
                        ' questo non dovrebbe verificarsi, ma può essere successo in qualche caso
                        ' L'importante è che il campo descrizione nella ditta sia non vuoto,
                        ' in modo da mostrare una voce di Anamnesi Lavorativa 
                        ' nell'expertSystem sulla copertina
                        If ris.campi("Ditta").IsNull = False Then
                            rec_anlav.descrDitta = ris.campi("Ditta").Valore.ToString
                        Else
                            rec_anlav.descrDitta = "?"
                        End If

                        ' Example: a 130-character Ditta name is cut to its first 100 characters.
                        ' A null name gives "?".
                        If rec_anlav.descrDitta.Length > 100 Then
                            rec_anlav.descrDitta = rec_anlav.descrDitta.Substring(0, 100)
                        End If

                    End If

                    If ris.campi("Desc_Mans").IsNull = False Then
                        rec_anlav.mansione = ris.campi("Desc_Mans").Valore.ToString
                    Else
                        ' A null task description becomes "???", so that the field is not empty
                        ' when DatiValidi runs.
                        rec_anlav.mansione = "???"
                    End If

                    If ris.campi("Sede").IsNull = False Then
                        rec_anlav.sede = ris.campi("Sede").Valore.ToString
                    End If


                    If ris.campi("CodGruppo").IsNull = False Then
                        rec_anlav.codGruppo = CType(ris.campi("CodGruppo").Valore, Integer)

                        If rec_anlav.codGruppo <> 0 Then
                            ' The group code is remapped through elencoSottoDitte. An unmapped
                            ' group becomes 0 without rejecting the row.
                            If elencoSottoDitte.ContainsKey(rec_anlav.codGruppo) = True Then
                                rec_anlav.codGruppo = elencoSottoDitte(rec_anlav.codGruppo)
                            Else
                                rec_anlav.codGruppo = 0
                            End If
                        End If
                    End If


                    If ris.campi("CodContratto").IsNull = False Then
                        rec_anlav.codContratto = CType(ris.campi("CodContratto").Valore, Short)
                    End If

                    If ris.campi("CodOrario").IsNull = False Then
                        rec_anlav.codOrario = CType(ris.campi("CodOrario").Valore, Short)
                    End If


                    If ris.campi("AltraExp").IsNull = False Then
                        rec_anlav.altraExp = ris.campi("AltraExp").Valore.ToString
                    End If


                    Dim k As Integer
                    For k = 1 To 12
                        If ris.campi("Esame_" & k.ToString).IsNull = False Then
                            rec_anlav.esami(k - 1) = ris.campi("Esame_" & k.ToString).Valore.ToString
                        End If

                        If ris.campi("Sett_" & k.ToString).IsNull = False Then
                            rec_anlav.periodi(k - 1) = CType(ris.campi("Sett_" & k.ToString).Valore, Short)
                        End If
                    Next

                    If ris.campi("Note_1").IsNull = False Then
                        rec_anlav.commenti = ris.campi("Note_1").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_anlav.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_anlav.mod_data < #1/1/1800# Then rec_anlav.mod_data = #1/1/1800#
                    End If

                    If rec_anlav.DatiValidi(False, True) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        ' The new history code becomes the codice of every copied 'L' risk. The
                        ' source codStrLavor is used only to select those risks.
                        Dim newCodice As Integer = Table_LavAnamLav_Insert(rec_anlav, False, True)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If

                        ' devo aggiornare i rischio dell'anamnesi lavorativa
                        sqlStr = "SELECT * FROM Rischi WHERE Tipo = 'L' AND Codice = " & codStrLavor.ToString
                        ' The source code and the 'L' type select this entry's risks, and
                        ' Progressivo keeps their order. The same task-risk table is filtered by
                        ' 'D' in the CliSorve section.
                        sqlStr = sqlStr & " ORDER BY Progressivo"
                        Dim ris2 As DataAccess.cursore = conn.Query(sqlStr)

                        Do Until ris2.Eof
                            Dim recRischio As New Record_Rischi
                            Dim k1 As Integer

                            recRischio.Reset(True)

                            recRischio.progressivo = ris2.campi("Progressivo").Valore

                            ' As with task risks, rows whose Progressivo is not positive are
                            ' skipped without being counted. Copied rows are re-keyed to newCodice
                            ' with type "L".
                            If recRischio.progressivo > 0 Then
                                recRischio.codice = newCodice
                                recRischio.tipo = "L"

                                If ris2.campi("Rischio").IsNull = False Then
                                    recRischio.rischio = ris2.campi("Rischio").Valore.ToString
                                End If

                                If ris2.campi("Misura").IsNull = False Then
                                    recRischio.misura = CType(ris2.campi("Misura").Valore, Double)
                                End If

                                If ris2.campi("UM").IsNull = False Then
                                    recRischio.um = ris2.campi("UM").Valore.ToString
                                End If

                                If ris2.campi("Stima").IsNull = False Then
                                    recRischio.stima = ris2.campi("Stima").Valore.ToString
                                End If

                                If ris2.campi("Data").IsNull = False Then
                                    recRischio.data = CType(ris2.campi("Data").Valore, Date)

                                    If recRischio.data < #1/1/1800# Then recRischio.data = #1/1/1800#
                                End If

                                If ris2.campi("TipoAgente").IsNull = False Then
                                    recRischio.tipoAgente = ris2.campi("TipoAgente").Valore.ToString
                                End If

                                For k1 = 1 To 12
                                    If ris2.campi("NCas_" & k1.ToString).IsNull = False Then
                                        recRischio.nCas(k1 - 1) = ris2.campi("NCas_" & k1.ToString).Valore.ToString
                                    End If

                                    If ris2.campi("QtaAnno_" & k1.ToString).IsNull = False Then
                                        recRischio.qtaAnno(k1 - 1) = CType(ris2.campi("QtaAnno_" & k1.ToString).Valore, Double)
                                    End If

                                    If ris2.campi("UM_" & k1.ToString).IsNull = False Then
                                        recRischio.umN(k1 - 1) = ris2.campi("UM_" & k1.ToString).Valore.ToString
                                    End If

                                    If ris2.campi("Metodo_" & k1.ToString).IsNull = False Then
                                        recRischio.metodo(k1 - 1) = ris2.campi("Metodo_" & k1.ToString).Valore.ToString
                                    End If

                                    If ris2.campi("Tempo_" & k1.ToString).IsNull = False Then
                                        recRischio.tempo(k1 - 1) = ris2.campi("Tempo_" & k1.ToString).Valore.ToString
                                    End If

                                    If ris2.campi("Inizio_" & k1.ToString).IsNull = False Then
                                        recRischio.inizio(k1 - 1) = CType(ris2.campi("Inizio_" & k1.ToString).Valore, Date)
                                        If recRischio.inizio(k1 - 1) < #1/1/1800# Then recRischio.inizio(k1 - 1) = #1/1/1800#
                                    End If

                                    If ris2.campi("Fine_" & k1.ToString).IsNull = False Then
                                        recRischio.fine(k1 - 1) = CType(ris2.campi("Fine_" & k1.ToString).Valore, Date)
                                        If recRischio.fine(k1 - 1) < #1/1/1800# Then recRischio.fine(k1 - 1) = #1/1/1800#
                                    End If

                                Next

                                If ris2.campi("Note").IsNull = False Then
                                    recRischio.commenti = ris2.campi("Note").Valore.ToString
                                End If

                                If ris2.campi("Cancerogeno").IsNull = False Then
                                    recRischio.isCancerogeno = ris2.campi("Cancerogeno").Valore.ToString
                                End If

                                If ris2.campi("Chimico").IsNull = False Then
                                    recRischio.isChimico = ris2.campi("Chimico").Valore.ToString
                                End If

                                If recRischio.DatiValidi(False, False) = False Then
                                    recordNonImportati += 1
                                Else
                                    ' No transaction check is needed here, because the history
                                    ' insert above has already opened it.
                                    Dim newCodice2 As Integer = Table_Rischi_Insert(recRischio, False)
                                    If newCodice2 <= 0 Then
                                        _db.TransRollBack()
                                        ris.Chiudi()
                                        conn.Chiudi()

                                        If VersioniCustom.CustPermesso("sviluppo") = True Then
                                            MsgBox("ERRORE IN: " & errore)
                                        End If

                                        Return False
                                    End If
                                End If
                            End If

                            MainMenu.ProgressBar_Incrementa()

                            ris2.MoveNext()
                        Loop
                        ris2.Chiudi()

                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** anamnesi patologica remota: patologie remote paziente **********************************

            sqlStr = "SELECT * FROM CliAnRem ORDER BY Codice"
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_anrem As New Record_Lav_AnamPatRem

                Dim daImportare As Boolean = True
                rec_anrem.Reset(True)

                Dim codPatRem As Integer

                codPatRem = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_anrem.attivo = "S"
                End If

                errore = "CliAnRem codice " & codPatRem.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_anrem.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_anrem.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_anrem.codLav) = True Then
                            rec_anrem.codLav = elencoPazienti(rec_anrem.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_anrem.codLav = 0
                        End If
                    End If
                End If

                If rec_anrem.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Patologia").IsNull = False Then
                        rec_anrem.patologia = ris.campi("Patologia").Valore.ToString
                    Else
                        rec_anrem.patologia = "???"
                    End If

                    If ris.campi("InAtto").IsNull = False Then
                        If ris.campi("InAtto").Valore.ToString.ToUpper = "S" Then
                            rec_anrem.inAtto = "S"
                        End If
                    End If

                    If ris.campi("PatolComp").IsNull = False Then
                        If ris.campi("PatolComp").Valore.ToString.ToUpper = "S" Then
                            rec_anrem.compatibile = "S"
                        End If
                    End If

                    If ris.campi("VisitaDel").IsNull = False Then
                        rec_anrem.dataDiagnosi = CType(ris.campi("VisitaDel").Valore, Date)

                        If rec_anrem.dataDiagnosi < #1/1/1800# Then rec_anrem.dataDiagnosi = #1/1/1800#
                    End If

                    If ris.campi("DataInizio").IsNull = False Then
                        rec_anrem.dataInizio = CType(ris.campi("DataInizio").Valore, Date)

                        If rec_anrem.dataInizio < #1/1/1800# Then rec_anrem.dataInizio = #1/1/1800#
                    End If

                    If ris.campi("DataFine").IsNull = False Then
                        rec_anrem.dataFine = CType(ris.campi("DataFine").Valore, Date)

                        If rec_anrem.dataFine < #1/1/1800# Then rec_anrem.dataFine = #1/1/1800#
                    End If

                    If ris.campi("Eta_Patolo").IsNull = False Then
                        rec_anrem.etaInizio = CType(ris.campi("Eta_Patolo").Valore, Integer)
                    End If


                    If ris.campi("Terapia").IsNull = False Then
                        rec_anrem.terapia1 = ris.campi("Terapia").Valore.ToString
                    End If

                    If ris.campi("Ter_Cronic").IsNull = False Then
                        rec_anrem.terapia2 = ris.campi("Ter_Cronic").Valore.ToString
                    End If

                    If ris.campi("Dose").IsNull = False Then
                        ' Dose and DurataAnni are converted only when IsNumeric accepts them.
                        ' Other text is ignored instead of throwing.
                        If IsNumeric(ris.campi("Dose").Valore) = True Then
                            rec_anrem.dose = CType(ris.campi("Dose").Valore, Integer)
                        End If
                    End If

                    If ris.campi("DurataAnni").IsNull = False Then
                        If IsNumeric(ris.campi("DurataAnni").Valore) = True Then
                            rec_anrem.durataAnni = CType(ris.campi("DurataAnni").Valore, Integer)
                        End If
                    End If


                    If ris.campi("Note").IsNull = False Then
                        rec_anrem.commenti = ris.campi("Note").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_anrem.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_anrem.mod_data < #1/1/1800# Then rec_anrem.mod_data = #1/1/1800#
                    End If

                    If rec_anrem.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavAnamPatRem_Insert(rec_anrem, False)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** esami clinici del paziente **********************************

            sqlStr = "SELECT * FROM CliEsami ORDER BY Codice"
            ' Each CliEsami exam is inserted first. Then at most one matching ZoomEsami row is
            ' copied and linked to the new exam code.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_esame As New Record_Lav_Esami
                Dim daImportare As Boolean = True

                rec_esame.Reset(True)

                Dim codEsame As Integer

                codEsame = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_esame.attivo = "S"
                End If

                errore = "CliEsami codice " & codEsame.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_esame.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_esame.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_esame.codLav) = True Then
                            rec_esame.codLav = elencoPazienti(rec_esame.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_esame.codLav = 0
                        End If
                    End If
                End If

                If rec_esame.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("DataEsame").IsNull = False Then
                        rec_esame.data = CType(ris.campi("DataEsame").Valore, Date)

                        If rec_esame.data < #1/1/1800# Then rec_esame.data = #1/1/1800#
                    End If

                    If ris.campi("TipoEsame").IsNull = False Then
                        rec_esame.tipo = ris.campi("TipoEsame").Valore.ToString
                    Else
                        rec_esame.tipo = "???"
                    End If

                    If ris.campi("NumAllegato").IsNull = False Then
                        rec_esame.numAllegato = ris.campi("NumAllegato").Valore.ToString
                    End If

                    If ris.campi("Prest_Ext").IsNull = False Then
                        If ris.campi("Prest_Ext").Valore.ToString.ToUpper = "S" Then
                            rec_esame.prestExt = "S"
                        End If
                    End If


                    Dim k As Integer
                    For k = 1 To 5
                        If ris.campi("Numero" & k.ToString).IsNull = False Then
                            ' Numero1 to Numero5 fill risultato(0) to risultato(4) as Double
                            ' values. A non-numeric value would throw and trigger the global
                            ' rollback.
                            rec_esame.risultato(k - 1) = CType(ris.campi("Numero" & k.ToString).Valore, Double)
                        End If
                    Next

                    If ris.campi("UM").IsNull = False Then
                        rec_esame.um = ris.campi("UM").Valore.ToString
                    End If

                    If ris.campi("RisultComp").IsNull = False Then
                        If ris.campi("RisultComp").Valore.ToString.ToUpper = "S" Then
                            rec_esame.compatibile = "S"
                        End If
                    End If

                    For k = 1 To 3
                        If ris.campi("Linea0" & k.ToString).IsNull = False Then
                            rec_esame.conclusioni(k - 1) = ris.campi("Linea0" & k.ToString).Valore.ToString
                        End If
                    Next

                    ' The flag comes only from the first conclusion line, compared
                    ' case-insensitively with the localized "nella norma" text. Example: "Nella
                    ' Norma" gives "S", and "nella norma, ripetere" gives "N".
                    If rec_esame.conclusioni(0).ToUpper = systemDB.VociLingua(2040, "nella norma").ToUpper Then
                        rec_esame.nellaNorma = "S"
                    Else
                        rec_esame.nellaNorma = "N"
                    End If


                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_esame.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_esame.mod_data < #1/1/1800# Then rec_esame.mod_data = #1/1/1800#
                    End If

                    If rec_esame.DatiValidi(False, True) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavEsami_Insert(rec_esame, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If


                        ' riporto i dati dalla tabella degli esami contenente le sezioni zoomate
                        sqlStr = "SELECT * FROM ZoomEsami WHERE CodiceEsame = " & codEsame.ToString
                        Dim ris2 As DataAccess.cursore
                        ris2 = conn.Query(sqlStr)

                        ' This is an If and not a loop, so only the first ZoomEsami row for the
                        ' exam is imported, and any further rows are ignored.
                        If ris2.Eof = False Then
                            Dim k2 As Integer
                            Dim recZoomEsami As New Record_Lav_Esami_Zoom

                            recZoomEsami.Reset(True)
                            ' The zoom row is linked to the newly inserted exam, not to the source
                            ' CodiceEsame.
                            recZoomEsami.codEsame = newCodice

                            If ris2.campi("TipoZoom").IsNull = False Then
                                recZoomEsami.tipoZoom = CType(ris2.campi("TipoZoom").Valore, Short)
                            End If

                            ' D_1 to D_100 fill campo(0) to campo(99). The same hundred-column
                            ' layout is read again for VisiteEsami.
                            For k2 = 1 To 100
                                If ris2.campi("D_" & k2.ToString).IsNull = False Then
                                    recZoomEsami.campo(k2 - 1) = ris2.campi("D_" & k2.ToString).Valore.ToString
                                End If
                            Next

                            If ris2.campi("Note").IsNull = False Then
                                recZoomEsami.commenti = ris2.campi("Note").Valore.ToString
                            End If

                            If recZoomEsami.DatiValidi(False, False) = False Then
                                recordNonImportati += 1
                            Else
                                If Table_ZoomEsami_Insert(recZoomEsami, False) <= 0 Then
                                    _db.TransRollBack()
                                    ris.Chiudi()
                                    conn.Chiudi()

                                    If VersioniCustom.CustPermesso("sviluppo") = True Then
                                        MsgBox("ERRORE IN: " & errore)
                                    End If

                                    Return False
                                End If
                            End If
                        End If

                        ' The progress bar advances here even when no zoom row exists, so each
                        ' imported exam adds two steps.
                        MainMenu.ProgressBar_Incrementa()

                        ris2.Chiudi()
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** informazioni medico-legali su infortunio, malattia o smarrimento cartella **********************************

            sqlStr = "SELECT * FROM CliInfMp ORDER BY Codice"
            ' CliInfMp rows become injury and illness records for the mapped worker. Grado_Inv is
            ' converted to Integer without a numeric check.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_infort As New Record_Lav_Infortuni
                Dim daImportare As Boolean = True

                rec_infort.Reset(True)

                Dim codInfo As Integer

                codInfo = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_infort.attivo = "S"
                End If

                errore = "CliInfMP codice " & codInfo.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_infort.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_infort.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_infort.codLav) = True Then
                            rec_infort.codLav = elencoPazienti(rec_infort.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_infort.codLav = 0
                        End If
                    End If
                End If

                If rec_infort.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("DataInfMp").IsNull = False Then
                        rec_infort.data = CType(ris.campi("DataInfMp").Valore, Date)

                        If rec_infort.data < #1/1/1800# Then rec_infort.data = #1/1/1800#
                    End If

                    If ris.campi("TipoDenunc").IsNull = False Then
                        rec_infort.tipo = ris.campi("TipoDenunc").Valore.ToString
                    End If

                    If ris.campi("TipoDanno1").IsNull = False Then
                        rec_infort.tipoDanno1 = ris.campi("TipoDanno1").Valore.ToString
                    End If

                    If ris.campi("TipoDanno2").IsNull = False Then
                        rec_infort.tipoDanno2 = ris.campi("TipoDanno2").Valore.ToString
                    End If

                    If ris.campi("Domanda").IsNull = False Then
                        rec_infort.domanda = ris.campi("Domanda").Valore.ToString
                    End If

                    If ris.campi("Grado_Inv").IsNull = False Then
                        rec_infort.gradoInvalidita = CType(ris.campi("Grado_Inv").Valore, Integer)
                    End If

                    If ris.campi("Note_InfMp").IsNull = False Then
                        rec_infort.commenti = ris.campi("Note_InfMp").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_infort.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_infort.mod_data < #1/1/1800# Then rec_infort.mod_data = #1/1/1800#
                    End If

                    If rec_infort.DatiValidi(False, True) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavInfortuni_Insert(rec_infort, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** note del paziente **********************************

            sqlStr = "SELECT * FROM CliNote ORDER BY CodPaz"
            ' CliNote has no Codice column. Rows are ordered and identified by CodPaz alone.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_note As New Record_Lav_Note
                Dim daImportare As Boolean = True

                rec_note.Reset(True)

                ' Every note is set active, because no CC column is read in this section.
                rec_note.attivo = "S"

                If ris.campi("CodPaz").IsNull = False Then
                    rec_note.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_note.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_note.codLav) = True Then
                            rec_note.codLav = elencoPazienti(rec_note.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_note.codLav = 0
                        End If
                    End If
                End If

                If rec_note.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If

                ' The error label uses the remapped worker code, or 0 when unmapped, not the
                ' source CodPaz, unlike the other sections.
                errore = "CliNote CodPaz " & CType(rec_note.codLav, String)

                If daImportare = True Then
                    If ris.campi("Note").IsNull = False Then
                        rec_note.testo = ris.campi("Note").Valore.ToString
                    End If

                    If rec_note.DatiValidi(False, True) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavNote_Insert(rec_note, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** profilassi vaccinale  **********************************

            sqlStr = "SELECT * FROM CliVacc ORDER BY Codice"
            ' CliVacc vaccinations are linked to the mapped worker, and a null Tipo is stored as
            ' "???".
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_vacc As New Record_Lav_Vaccinazioni
                Dim daImportare As Boolean = True

                rec_vacc.Reset(True)

                Dim codVacc As Integer

                codVacc = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_vacc.attivo = "S"
                End If

                errore = "CliVacc codice " & codVacc.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_vacc.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_vacc.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_vacc.codLav) = True Then
                            rec_vacc.codLav = elencoPazienti(rec_vacc.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_vacc.codLav = 0
                        End If
                    End If
                End If

                If rec_vacc.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If


                If daImportare = True Then
                    If ris.campi("Tipo").IsNull = False Then
                        rec_vacc.tipo = ris.campi("Tipo").Valore.ToString
                    Else
                        rec_vacc.tipo = "???"
                    End If


                    Dim k As Integer
                    ' Each of the five doses has a date, Data_k, and an external-service flag,
                    ' Prest_Ext_k, stored at index k-1. The flag is "S" only when the source value
                    ' is "S".
                    For k = 1 To 5
                        If ris.campi("Data_" & k.ToString).IsNull = False Then
                            rec_vacc.data(k - 1) = CType(ris.campi("Data_" & k.ToString).Valore, Date)

                            If rec_vacc.data(k - 1) < #1/1/1800# Then rec_vacc.data(k - 1) = #1/1/1800#
                        End If

                        If ris.campi("Prest_Ext_" & k.ToString).IsNull = False Then
                            If ris.campi("Prest_Ext_" & k.ToString).Valore.ToString.ToUpper = "S" Then
                                rec_vacc.prestExt(k - 1) = "S"
                            End If
                        End If

                    Next

                    If ris.campi("Risposta").IsNull = False Then
                        rec_vacc.risposta = ris.campi("Risposta").Valore.ToString
                    End If

                    If ris.campi("CicloCompleto").IsNull = False Then
                        If ris.campi("CicloCompleto").Valore.ToString.ToUpper = "S" Then
                            rec_vacc.cicloCompleto = "S"
                        End If
                    End If

                    If ris.campi("ProxScadenza").IsNull = False Then
                        rec_vacc.proxScadenza = CType(ris.campi("ProxScadenza").Valore, Date)

                        If rec_vacc.proxScadenza < #1/1/1800# Then rec_vacc.proxScadenza = #1/1/1800#
                    End If

                    If ris.campi("Note").IsNull = False Then
                        rec_vacc.commenti = ris.campi("Note").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_vacc.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_vacc.mod_data < #1/1/1800# Then rec_vacc.mod_data = #1/1/1800#
                    End If

                    If rec_vacc.DatiValidi(False, True) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        Dim newCodice As Integer = Table_LavVaccinazioni_Insert(rec_vacc, False)
                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()


            ' *************************** visite mediche del paziente **********************************

            sqlStr = "SELECT * FROM Visite ORDER BY Codice"
            ' Each Visite row produces three kinds of records: the visit, one Giudizi record
            ' holding both judgements, and the VisiteEsami detail rows linked to the new visit
            ' code.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_visita As New Record_Lav_Visite
                Dim rec_giudizi As New Record_Lav_Giudizi
                Dim daImportare As Boolean = True
                Dim newCodice As Integer
                Dim newCodice2 As Integer

                rec_visita.Reset(True)

                Dim codVisita As Integer

                codVisita = ris.campi("Codice").Valore

                If ris.campi("CC").IsNull = False Then
                    rec_visita.attivo = "S"
                End If

                errore = "CliVisite codice " & codVisita.ToString

                If ris.campi("CodPaz").IsNull = False Then
                    rec_visita.codLav = CType(ris.campi("CodPaz").Valore, Integer)
                    If rec_visita.codLav <> 0 Then
                        If elencoPazienti.ContainsKey(rec_visita.codLav) = True Then
                            rec_visita.codLav = elencoPazienti(rec_visita.codLav)
                        Else
                            ' genero il record ma non lo importo
                            rec_visita.codLav = 0
                        End If
                    End If
                End If

                If rec_visita.codLav = 0 Then
                    daImportare = False
                    recordNonImportati += 1
                End If

                If daImportare = True Then
                    If ris.campi("DataVisita").IsNull = False Then
                        rec_visita.data = CType(ris.campi("DataVisita").Valore, Date)

                        If rec_visita.data < #1/1/1800# Then rec_visita.data = #1/1/1800#
                    End If

                    ' Motivo_Vis goes to tipo, with "???" when null, and Tipo_Vis goes to motivo.
                    ' Mappings on these two lines must not be changed separately from code that
                    ' reads these fields.
                    If ris.campi("Motivo_Vis").IsNull = False Then
                        rec_visita.tipo = ris.campi("Motivo_Vis").Valore.ToString
                    Else
                        rec_visita.tipo = "???"
                    End If


                    If ris.campi("Tipo_Vis").IsNull = False Then
                        rec_visita.motivo = ris.campi("Tipo_Vis").Valore.ToString
                    End If

                    If ris.campi("Rischi").IsNull = False Then
                        rec_visita.tipoRischio = CType(ris.campi("Rischi").Valore, Short)
                    End If

                    Dim k As Integer
                    For k = 1 To 3
                        If ris.campi("AltriRischi_" & k.ToString).IsNull = False Then
                            rec_visita.altriRischi(k - 1) = ris.campi("AltriRischi_" & k.ToString).Valore.ToString
                        End If
                    Next


                    If ris.campi("Peso").IsNull = False Then
                        rec_visita.peso = CType(ris.campi("Peso").Valore, Integer)
                    End If

                    If ris.campi("Altezza").IsNull = False Then
                        rec_visita.altezza = CType(ris.campi("Altezza").Valore, Integer)
                    End If

                    If ris.campi("Press_Sist").IsNull = False Then
                        rec_visita.pressMax = CType(ris.campi("Press_Sist").Valore, Integer)
                    End If

                    If ris.campi("Press_Dias").IsNull = False Then
                        rec_visita.pressMin = CType(ris.campi("Press_Dias").Valore, Integer)
                    End If

                    If ris.campi("Freq_Card").IsNull = False Then
                        rec_visita.freqCard = CType(ris.campi("Freq_Card").Valore, Integer)
                    End If


                    If ris.campi("Alvo").IsNull = False Then
                        rec_visita.alvo = ris.campi("Alvo").Valore.ToString
                    End If

                    If ris.campi("Diuresi").IsNull = False Then
                        rec_visita.diuresi = ris.campi("Diuresi").Valore.ToString
                    End If


                    If ris.campi("Insonnia").IsNull = False Then
                        rec_visita.insonnia = ris.campi("Insonnia").Valore.ToString
                    End If

                    If ris.campi("Ipnotici").IsNull = False Then
                        rec_visita.ipnotici = ris.campi("Ipnotici").Valore.ToString
                    End If

                    If ris.campi("Dieta").IsNull = False Then
                        rec_visita.dieta = ris.campi("Dieta").Valore.ToString
                    End If

                    If ris.campi("Caffe").IsNull = False Then
                        rec_visita.caffe = CType(ris.campi("Caffe").Valore, Integer)
                    End If

                    If ris.campi("Superalcol").IsNull = False Then
                        rec_visita.superalcol = ris.campi("Superalcol").Valore.ToString
                    End If

                    If ris.campi("Vino").IsNull = False Then
                        rec_visita.alcolici = ris.campi("Vino").Valore.ToString
                    End If


                    If ris.campi("Fumo").IsNull = False Then
                        rec_visita.fumo = ris.campi("Fumo").Valore.ToString
                    End If


                    If ris.campi("N_Sigarett").IsNull = False Then
                        rec_visita.fumo_numSigG = CType(ris.campi("N_Sigarett").Valore, Integer)
                    End If


                    If ris.campi("Anni_Fumo").IsNull = False Then
                        rec_visita.fumo_anni = CType(ris.campi("Anni_Fumo").Valore, Integer)
                    End If


                    If ris.campi("Ex_Da_Anni").IsNull = False Then
                        rec_visita.fumo_anniEx = CType(ris.campi("Ex_Da_Anni").Valore, Integer)
                    End If


                    ' Each of the ten symptoms gets its text, its onset value and its comp flag
                    ' from the matching Sintomo, Init_Sint and Sint..._Comp columns, stored at
                    ' index k-1.
                    For k = 1 To 10
                        If ris.campi("Sintomo" & k.ToString).IsNull = False Then
                            rec_visita.sintomo(k - 1) = ris.campi("Sintomo" & k.ToString).Valore.ToString
                        End If

                        If ris.campi("Init_Sint" & k.ToString).IsNull = False Then
                            rec_visita.sintomo_mesi(k - 1) = CType(ris.campi("Init_Sint" & k.ToString).Valore, Integer)
                        End If


                        If ris.campi("Sint" & k.ToString & "_Comp").IsNull = False Then
                            rec_visita.sintomo_comp(k - 1) = ris.campi("Sint" & k.ToString & "_Comp").Valore.ToString
                        End If

                    Next

                    If ris.campi("Sintomi_Extra").IsNull = False Then
                        rec_visita.altriSintomi = ris.campi("Sintomi_Extra").Valore.ToString
                    End If

                    ' The twenty ri text fields skip source columns R10 and R19, which hold dates.
                    ' Positions 1 to 9 read R1 to R9, positions 10 to 17 read R11 to R18, and
                    ' positions 18 to 20 read R20 to R22. Example: k = 12 reads R13, and k = 19
                    ' reads R21.
                    For k = 1 To 20
                        Dim indice As Integer

                        If k <= 9 Then
                            indice = k
                        ElseIf k <= 17 Then
                            indice = k + 1
                        Else
                            indice = k + 2
                        End If

                        If ris.campi("R" & indice.ToString).IsNull = False Then
                            rec_visita.ri(k - 1) = ris.campi("R" & indice.ToString).Valore.ToString
                        End If
                    Next

                    ' R10 and R19 are read separately as dates, clamped to 1/1/1800, and stored in
                    ' ri_data1 and ri_data2.
                    If ris.campi("R10").IsNull = False Then
                        rec_visita.ri_data1 = CType(ris.campi("R10").Valore, Date)

                        If rec_visita.ri_data1 < #1/1/1800# Then rec_visita.ri_data1 = #1/1/1800#
                    End If

                    If ris.campi("R19").IsNull = False Then
                        rec_visita.ri_data2 = CType(ris.campi("R19").Valore, Date)

                        If rec_visita.ri_data2 < #1/1/1800# Then rec_visita.ri_data2 = #1/1/1800#
                    End If

                    ' nota is shared across iterations, so it has to be cleared for every visit;
                    ' otherwise one visit's advice would leak into the next.
                    nota = ""

                    If ris.campi("Consigli_1").IsNull = False Then
                        nota = ris.campi("Consigli_1").Valore.ToString
                    End If

                    ' Both advice columns are joined with a line break only when both are present.
                    ' Example: "A" and "B" give "A" & vbCrLf & "B", and a null first column gives
                    ' "B".
                    If ris.campi("Consigli_2").IsNull = False Then
                        If nota <> "" Then
                            nota = nota & vbCrLf
                        End If

                        nota = nota & ris.campi("Consigli_2").Valore.ToString
                    End If

                    ' consigli is set only when some advice exists, so an empty pair keeps the
                    ' reset value.
                    If nota <> "" Then rec_visita.consigli = nota

                    If ris.campi("Cond_Gener").IsNull = False Then
                        rec_visita.conclusioni = ris.campi("Cond_Gener").Valore.ToString
                    End If

                    If ris.campi("Osservazioni").IsNull = False Then
                        rec_visita.note = ris.campi("Osservazioni").Valore.ToString
                    End If

                    If ris.campi("Note").IsNull = False Then
                        rec_visita.commenti = ris.campi("Note").Valore.ToString
                    End If

                    If ris.campi("Data_Mod").IsNull = False Then
                        rec_visita.mod_data = CType(ris.campi("Data_Mod").Valore, Date)

                        If rec_visita.mod_data < #1/1/1800# Then rec_visita.mod_data = #1/1/1800#
                    End If

                    If rec_visita.DatiValidi(False) = False Then
                        recordNonImportati += 1
                    Else
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        newCodice = Table_LavVisite_Insert(rec_visita, False)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If

                        ' giudizi (ora sia mansione che RI appartengono alla stessa visita
                        ' devo aggiornare LavGiudizi, perchè ora sia mansione che RI sono nella stessa riga
                        ' (cosa che nella versione 2x non accadeva)
                        rec_giudizi.Reset(True)

                        ' The judgement record uses the worker code already remapped for the visit
                        ' and repeats its date, risk type and other risks. It is not linked to the
                        ' new visit code.
                        rec_giudizi.codLav = rec_visita.codLav

                        If ris.campi("DataVisita").IsNull = False Then
                            rec_giudizi.data = CType(ris.campi("DataVisita").Valore, Date)

                            If rec_giudizi.data < #1/1/1800# Then rec_giudizi.data = #1/1/1800#
                        End If

                        If ris.campi("Rischi").IsNull = False Then
                            rec_giudizi.tipoRischio = CType(ris.campi("Rischi").Valore, Short)
                        End If

                        For k = 1 To 3
                            If ris.campi("AltriRischi_" & k.ToString).IsNull = False Then
                                rec_giudizi.altriRischi(k - 1) = ris.campi("AltriRischi_" & k.ToString).Valore.ToString
                            End If
                        Next

                        If ris.campi("Giudizio_1").IsNull = False Then
                            ' giudizio mansione
                            rec_giudizi.mansGiudizio = ris.campi("Giudizio_1").Valore.ToString
                            ' The judgement text is kept as it is, and importazioneConfrontoVoce
                            ' with the "G_mans" list also provides its numeric type. The same call
                            ' with "G_ri" is used for the second judgement.
                            rec_giudizi.mansTipoGiudizio = CType(importazioneConfrontoVoce("G_mans", rec_giudizi.mansGiudizio), Short)
                        Else
                            ' A missing first judgement becomes "???" only when tipoRischio is
                            ' greater than 1. Example: with tipoRischio 3 it becomes "???", while
                            ' with 1 it stays at the reset value.
                            If rec_giudizi.tipoRischio > 1 Then rec_giudizi.mansGiudizio = "???"
                        End If

                        If ris.campi("Prescriz_1").IsNull = False Then
                            rec_giudizi.mansLimitazioni = ris.campi("Prescriz_1").Valore.ToString
                        End If

                        If ris.campi("Giudizio_2").IsNull = False Then
                            ' giudizio RI
                            rec_giudizi.riGiudizio = ris.campi("Giudizio_2").Valore.ToString
                            rec_giudizi.riTipoGiudizio = CType(importazioneConfrontoVoce("G_ri", rec_giudizi.riGiudizio), Short)
                        Else
                            ' A missing second judgement becomes "???" only when tipoRischio is
                            ' below 4. Example: 3 gives "???", while 4 or more leaves it unset.
                            If rec_giudizi.tipoRischio < 4 Then rec_giudizi.riGiudizio = "???"
                        End If

                        If ris.campi("Prescriz_2").IsNull = False Then
                            rec_giudizi.riCondizioni = ris.campi("Prescriz_2").Valore.ToString
                        End If

                        ' The active flag and the modification date are copied from the visit, so
                        ' the judgement follows the visit's state.
                        rec_giudizi.attivo = rec_visita.attivo
                        rec_giudizi.mod_data = rec_visita.mod_data

                        ' A rejected judgement is counted, but the visit stays imported, and the
                        ' exam detail rows below are still copied.
                        If rec_giudizi.DatiValidi(False, True) = False Then
                            recordNonImportati += 1
                        Else
                            newCodice2 = Table_LavGiudizi_Insert(rec_giudizi, False)

                            If newCodice2 <= 0 Then
                                _db.TransRollBack()
                                ris.Chiudi()
                                conn.Chiudi()

                                If VersioniCustom.CustPermesso("sviluppo") = True Then
                                    MsgBox("ERRORE IN: " & errore)
                                End If

                                Return False
                            End If
                        End If


                        ' riporto i dati degli esami della visita
                        sqlStr = "SELECT * FROM VisiteEsami WHERE CodiceVisita = " & codVisita.ToString
                        sqlStr = sqlStr & " ORDER BY CodiceEsame"
                        Dim ris2 As DataAccess.cursore
                        ' VisiteEsami rows are selected by the source visit code and ordered by
                        ' CodiceEsame. Each one is re-linked to newCodice.
                        ris2 = conn.Query(sqlStr)

                        Do While ris2.Eof = False
                            Dim rec_ev As New Record_Lav_Visite_Esami
                            Dim k2 As Integer

                            Dim codEsame As Integer
                            codEsame = ris2.campi("CodiceEsame").Valore
                            ' The exam code is passed to Reset, so the record is initialised for
                            ' that particular exam before its fields are filled.
                            rec_ev.Reset(True, codEsame)

                            rec_ev.visita = newCodice
                            rec_ev.codEsame = CType(ris2.campi("CodiceEsame").Valore, Integer)

                            If ris2.campi("Stato").IsNull = False Then
                                rec_ev.stato = CType(ris2.campi("Stato").Valore, Short)
                            End If

                            ' Any non-null Sel value marks the row selected ("S"), whatever the
                            ' value is.
                            If ris2.campi("Sel").IsNull = False Then
                                rec_ev.sel = "S"
                            End If

                            For k2 = 1 To 100
                                If ris2.campi("D_" & k2.ToString).IsNull = False Then
                                    rec_ev.campo(k2 - 1) = ris2.campi("D_" & k2.ToString).Valore.ToString
                                End If
                            Next

                            If ris2.campi("StatoComp").IsNull = False Then
                                rec_ev.statoComp = ris2.campi("StatoComp").Valore.ToString
                            End If

                            If ris2.campi("Note").IsNull = False Then
                                rec_ev.commenti = ris2.campi("Note").Valore.ToString
                            End If

                            If rec_ev.DatiValidi(False, False) = False Then
                                recordNonImportati += 1
                            Else
                                If Table_VisiteEsami_Insert(rec_ev, False) <= 0 Then
                                    _db.TransRollBack()
                                    ris.Chiudi()
                                    conn.Chiudi()

                                    If VersioniCustom.CustPermesso("sviluppo") = True Then
                                        MsgBox("ERRORE IN: " & errore)
                                    End If

                                    Return False
                                End If
                            End If

                            MainMenu.ProgressBar_Incrementa()

                            ris2.MoveNext()
                        Loop
                        ris2.Chiudi()
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()

            ' *************************** ARCHIVIO STAMPE **********************************

            sqlStr = "SELECT * FROM DocTestata ORDER BY ID"
            ' DocTestata print headers are imported with their DocRighe rows. Rejected headers are
            ' skipped silently and not counted in recordNonImportati.
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_stampa As New FunzioniLoc.Record_Stampa_Tes
                Dim rec_stamp_det As New FunzioniLoc.Record_Stampa_Det

                Dim daImportare As Boolean = True
                rec_stampa.Reset(True)

                errore = "DocTestata"

                If ris.campi("ID").IsNull = False Then
                    ' testata
                    rec_stampa.ID = CType(ris.campi("ID").Valore, Integer)

                    If ris.campi("Titolo").IsNull = False Then
                        rec_stampa.titolo = ris.campi("Titolo").Valore.ToString
                    End If
                    If ris.campi("Commenti").IsNull = False Then
                        rec_stampa.commenti = ris.campi("Commenti").Valore.ToString
                    End If

                    Dim k As Integer
                    ' Testo1 to Testo25 and Ore1 to Ore25 fill indices 0 to 24 of their arrays.
                    For k = 1 To 25
                        If ris.campi("Testo" & k.ToString).IsNull = False Then
                            rec_stampa.testo(k - 1) = ris.campi("Testo" & k.ToString).Valore.ToString
                        End If
                        If ris.campi("Ore" & k.ToString).IsNull = False Then
                            rec_stampa.ore(k - 1) = ris.campi("Ore" & k.ToString).Valore.ToString
                        End If
                    Next

                    For k = 1 To 9
                        Dim daImportareSotto As Boolean = True

                        If ris.campi("DocKey_" & k.ToString).IsNull = False Then
                            ' DocKey_3 and DocKey_9 are kept only when IsDate accepts them, and
                            ' DocKey_6 and DocKey_8 only when they are numeric. A value that fails
                            ' leaves that docKey at its reset value instead of rejecting the
                            ' header.
                            If (k = 3 Or k = 9) And Not IsDate(ris.campi("DocKey_" & k.ToString).Valore.ToString) Then
                                daImportareSotto = False
                            ElseIf (k = 6 Or k = 8) And Not IsNumeric(ris.campi("DocKey_" & k.ToString).Valore.ToString) Then
                                daImportareSotto = False
                            End If

                            If daImportareSotto = True Then
                                rec_stampa.docKey(k - 1) = ris.campi("DocKey_" & k.ToString).Valore.ToString
                            End If
                        End If
                    Next

                    ' docKey(0) holds the print's title text, which is replaced with the numeric
                    ' TipoStampa value as a string. A title not listed here rejects the whole
                    ' header.
                    Select Case rec_stampa.docKey(0)
                        Case "Certificato di Idoneità"
                            rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.lav_certificato).ToString

                        Case "Cartella Sanitaria e di Rischio"
                            ' The same title maps to two print types, depending on the report file
                            ' in docKey(1). Only "cartSan.rpt" selects the older one.
                            If rec_stampa.docKey(1) = "cartSan.rpt" Then
                                rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.lav_cartellaSanitariaOld).ToString
                            Else
                                rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.lav_cartellaSanitariaNew).ToString
                            End If

                        Case "Relazione"
                            rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.ditta_relazione).ToString

                        Case "Registro degli Esposti"
                            ' "esposti.rpt" gives the list form, "regEspostiA.rpt" or
                            ' "regEspostiB.rpt" give the register, and any other file name gives
                            ' the annotations type.
                            If rec_stampa.docKey(1) = "esposti.rpt" Then
                                rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.ditta_registroEsposti_Elenco).ToString
                            Else
                                If rec_stampa.docKey(1) = "regEspostiA.rpt" Or rec_stampa.docKey(1) = "regEspostiB.rpt" Then
                                    rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.ditta_registroEsposti_Registro).ToString
                                Else
                                    rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.ditta_registroEsposti_Annotazioni).ToString
                                End If
                            End If

                        Case "Elenco"
                            rec_stampa.docKey(0) = CShort(FunzioniStampa.TipoStampa.elenco).ToString

                        Case Else
                            daImportare = False
                    End Select

                    ' docKey(5), read from DocKey_6, holds a source worker code and is replaced by
                    ' its new code. Example: "42" becomes "1057" when elencoPazienti maps 42 to
                    ' 1057, and an unmapped 42 drops the header.
                    If IsNumeric(rec_stampa.docKey(5)) = True Then
                        Dim codvecchio As Integer
                        codvecchio = rec_stampa.docKey(5)

                        If elencoPazienti.ContainsKey(codvecchio) = True Then
                            rec_stampa.docKey(5) = elencoPazienti(codvecchio).ToString
                        Else
                            daImportare = False
                        End If
                    End If

                    ' docKey(7), read from DocKey_8, is remapped the same way through elencoDitte.
                    ' An unknown company drops the header.
                    If IsNumeric(rec_stampa.docKey(7)) = True Then
                        Dim codvecchio As Integer
                        codvecchio = rec_stampa.docKey(7)

                        If elencoDitte.ContainsKey(codvecchio) = True Then
                            rec_stampa.docKey(7) = elencoDitte(codvecchio).ToString
                        Else
                            daImportare = False
                        End If
                    End If

                    ' righe
                    If daImportare = True Then
                        ' Rows are selected by the source header ID and ordered by Riga. All of
                        ' them are collected in elencoRighe before the header is inserted with
                        ' Table_Stampa_Insert.
                        sqlStr = "SELECT * FROM DocRighe WHERE Testata = " & rec_stampa.ID.ToString
                        sqlStr = sqlStr & " ORDER BY Riga"
                        Dim risRighe As DataAccess.cursore
                        risRighe = conn.Query(sqlStr)

                        Do While risRighe.Eof = False
                            ' Each row clears the same detail record before filling it, so the
                            ' Reset has to happen here and not only once per header.
                            rec_stamp_det.Reset(True)

                            If risRighe.campi("Testata").IsNull = False Then
                                rec_stamp_det.testataID = CType(risRighe.campi("Testata").Valore, Integer)
                            End If

                            If risRighe.campi("Riga").IsNull = False Then
                                rec_stamp_det.riga = CType(risRighe.campi("Riga").Valore, Integer)
                            End If

                            If risRighe.campi("Gruppo").IsNull = False Then
                                rec_stamp_det.gruppo = CType(risRighe.campi("Gruppo").Valore, Integer)
                            End If

                            If risRighe.campi("Tipo").IsNull = False Then
                                rec_stamp_det.tipo = risRighe.campi("Tipo").Valore.ToString
                            End If

                            If risRighe.campi("Tipo2").IsNull = False Then
                                rec_stamp_det.tipo2 = risRighe.campi("Tipo2").Valore.ToString
                            End If

                            If risRighe.campi("Tipo3").IsNull = False Then
                                rec_stamp_det.tipo3 = risRighe.campi("Tipo3").Valore.ToString
                            End If

                            If risRighe.campi("Descrizione").IsNull = False Then
                                rec_stamp_det.descrizione = risRighe.campi("Descrizione").Valore.ToString
                            End If

                            Dim k3 As Integer
                            ' Ore1 to Ore30 fill ore(0) to ore(29). Detail rows have 30 hour
                            ' slots, against 25 in the header.
                            For k3 = 1 To 30
                                If risRighe.campi("Ore" & k3.ToString).IsNull = False Then
                                    rec_stamp_det.ore(k3 - 1) = risRighe.campi("Ore" & k3.ToString).Valore.ToString
                                End If
                            Next

                            rec_stampa.elencoRighe.Add(rec_stamp_det)

                            MainMenu.ProgressBar_Incrementa()

                            risRighe.MoveNext()
                        Loop
                        risRighe.Chiudi()

                        ' No TransBegin precedes this insert. Inside the transaction, prints are
                        ' only written if an earlier section already opened it.
                        If Table_Stampa_Insert(rec_stampa, False) <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()

            Loop
            ris.Chiudi()

            ' *************************** archivio FILE **********************************

            elencoRecFile.Clear()

            ' The File table is read without ordering or any remapping. Its rows are only
            ' normalised and buffered for a single save.
            sqlStr = "SELECT * FROM File"
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim recFile As New Record_File
                recFile.Reset(True)

                errore = "File"

                If ris.campi("Codice").IsNull = False Then
                    recFile.codice = ris.campi("Codice").Valore.ToString
                End If

                If ris.campi("Tipo").IsNull = False Then
                    recFile.tipo = ris.campi("Tipo").Valore.ToString
                End If

                ' A null Riga is stored as 0, so every buffered row has a numeric position.
                If ris.campi("Riga").IsNull = False Then
                    recFile.riga = CType(ris.campi("Riga".ToString).Valore, Integer)
                Else
                    recFile.riga = 0
                End If

                If ris.campi("Valore").IsNull = False Then
                    recFile.valore = ris.campi("Valore").Valore.ToString
                End If

                ' A null Rif1, or a null Rif2 below, is stored as "*".
                If ris.campi("Rif1").IsNull = False Then
                    recFile.rif1 = ris.campi("Rif1").Valore.ToString
                Else
                    recFile.rif1 = "*"
                End If

                If ris.campi("Rif2").IsNull = False Then
                    recFile.rif2 = ris.campi("Rif2").Valore.ToString
                Else
                    recFile.rif2 = "*"
                End If

                ' Rows that fail DatiValidi are dropped without being counted.
                If recFile.DatiValidi(False) = True Then
                    elencoRecFile.Add(recFile)
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()

            If elencoRecFile.Count > 0 Then
                ' This section treats only a negative result as failure, unlike the single-row
                ' inserts, which also fail on 0. An empty list skips the call.
                If Table_File_Save(elencoRecFile, False) < 0 Then
                    _db.TransRollBack()
                    ris.Chiudi()
                    conn.Chiudi()

                    If VersioniCustom.CustPermesso("sviluppo") = True Then
                        MsgBox("ERRORE IN: " & errore)
                    End If

                    Return False
                End If
            End If


            ' *************************** archivio SELEZIONE CRITERI **********************************

            elencoRecSelCr.Clear()
            ' Sorting by Codice groups rows with the same code next to each other. The grouped
            ' save after this loop depends on that.
            sqlStr = "SELECT * FROM SelezioneCriteri"
            sqlStr = sqlStr & " ORDER BY Codice, Riga"
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim valoreTipoCrit As Integer = 0
                Dim nuovoTipoCrit As FunzioniLoc.TipoCriterioSel = FunzioniLoc.TipoCriterioSel.errore
                errore = "SelezioneCriteri"

                If ris.campi("Riga").IsNull = False Then
                    valoreTipoCrit = CType(ris.campi("Riga".ToString).Valore, Integer)

                    ' Four source Riga values are moved to new numbers before conversion: 910 →
                    ' 1005, 911 → 1006, 920 → 1007 and 921 → 1008. All other values go to
                    ' ConvertTo_TipoCriterioSel unchanged.
                    Select Case valoreTipoCrit
                        Case 910
                            valoreTipoCrit = 1005
                        Case 911
                            valoreTipoCrit = 1006
                        Case 920
                            valoreTipoCrit = 1007
                        Case 921
                            valoreTipoCrit = 1008
                    End Select

                    nuovoTipoCrit = FunzioniLoc.ConvertTo_TipoCriterioSel(valoreTipoCrit)

                    ' A Riga that does not convert to a known criterion type gives
                    ' TipoCriterioSel.errore, and the row is skipped without being counted.
                    If nuovoTipoCrit <> FunzioniLoc.TipoCriterioSel.errore Then
                        Dim recSelCr As New Record_SelezioneCriteri
                        recSelCr.Reset(True)

                        Dim codValore As String = ""

                        If ris.campi("Codice").IsNull = False Then
                            recSelCr.codice = CType(ris.campi("Codice".ToString).Valore, Integer)
                        End If

                        recSelCr.riga = nuovoTipoCrit

                        If ris.campi("Valore").IsNull = False Then
                            codValore = ris.campi("Valore").Valore.ToString

                            ' Values for some criterion types are turned into codes. The two
                            ' exposure criteria become "S" only for their marker text, compared
                            ' case-insensitively. The two "nella norma" criteria compare with the
                            ' localized text. The two judgement criteria become the numeric code
                            ' from importazioneConfrontoVoce.
                            Select Case nuovoTipoCrit
                                Case FunzioniLoc.TipoCriterioSel.anamLav_espostoCancerogeno
                                    If codValore.ToLower = "iscancerogeno" Then
                                        codValore = "S"
                                    Else
                                        codValore = "N"
                                    End If

                                Case FunzioniLoc.TipoCriterioSel.anamLav_espostoChimico
                                    If codValore.ToLower = "ischimico" Then
                                        codValore = "S"
                                    Else
                                        codValore = "N"
                                    End If

                                Case FunzioniLoc.TipoCriterioSel.esami_nellaNorma_1, FunzioniLoc.TipoCriterioSel.esami_nellaNorma_2
                                    If codValore.ToLower = systemDB.VociLingua(2040, "nella norma").ToLower Then
                                        codValore = "S"
                                    Else
                                        codValore = "N"
                                    End If

                                Case FunzioniLoc.TipoCriterioSel.giudizi_giudizioMans
                                    Dim codice As Integer

                                    codice = FunzioniLoc.importazioneConfrontoVoce("G_mans", codValore)

                                    codValore = codice.ToString

                                Case FunzioniLoc.TipoCriterioSel.giudizi_giudizioRI
                                    Dim codice As Integer

                                    codice = FunzioniLoc.importazioneConfrontoVoce("G_ri", codValore)

                                    codValore = codice.ToString

                            End Select

                            recSelCr.valore = codValore
                        End If

                        If recSelCr.DatiValidi(False) = True Then
                            elencoRecSelCr.Add(recSelCr)
                        End If
                    End If
                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()

            '  memorizzo la selezione
            elencoRecSelCrConv.Clear()

            ' Consecutive records that share a codice are saved together in one call. Example:
            ' codici 5, 5 and 8 save [5, 5] when 8 arrives, and [8] after the loop. Records with
            ' codice 0 before any other code join the first group, because dittaCorrente starts at
            ' 0.
            For Each recsel As Record_SelezioneCriteri In elencoRecSelCr
                If dittaCorrente <> recsel.codice Then
                    If elencoRecSelCrConv.Count > 0 Then
                        If Table_SelezioneCriteri_Save(elencoRecSelCrConv, False) < 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If

                        ' The buffer is cleared only after a successful save, so each group is
                        ' written exactly once.
                        elencoRecSelCrConv.Clear()
                    End If

                    dittaCorrente = recsel.codice
                End If

                elencoRecSelCrConv.Add(recsel)
            Next

            If elencoRecSelCrConv.Count > 0 Then
                ' The loop above saves a group only when the next codice differs, so the last
                ' group still has to be flushed here.
                If Table_SelezioneCriteri_Save(elencoRecSelCrConv, False) < 0 Then
                    _db.TransRollBack()
                    ris.Chiudi()
                    conn.Chiudi()

                    If VersioniCustom.CustPermesso("sviluppo") = True Then
                        MsgBox("ERRORE IN: " & errore)
                    End If

                    Return False
                End If
            End If


            ' *************************** tariffe (spostato alla fine perchè verificare se salvare l'esistenza delle visite) **********************************

            Dim esisteVisita As Boolean = False

            ' Tariffs are imported last, so the single allowed "V" row can be tracked with
            ' esisteVisita across the whole table.
            sqlStr = "SELECT * FROM Tariffe"
            ris = conn.Query(sqlStr)

            Do While ris.Eof = False
                Dim rec_tariffa As New Record_Tariffe
                Dim daImportare As Boolean = True
                Dim newCodice As Integer

                rec_tariffa.Reset(True)

                errore = "Tariffe"

                ' Imported tariffs are never tied to a year or a company, since both are forced to
                ' 0.
                rec_tariffa.anno = 0
                rec_tariffa.codDitta = 0

                If ris.campi("Prestazione").IsNull = False Then
                    Dim prest_2x As String = ris.campi("Prestazione").Valore.ToString

                    ' Source codes are translated as follows: E stays E, and V becomes VI with the
                    ' localized "Visita". VC becomes VA, and S stays S with "Sopralluogo". Any
                    ' other code drops the row. For E and VA, a null Tipo becomes "nd".
                    If prest_2x = "E" Then
                        rec_tariffa.prestazione = "E"

                        If ris.campi("Tipo").IsNull = False Then
                            rec_tariffa.tipo = ris.campi("Tipo").Valore.ToString
                        Else
                            rec_tariffa.tipo = "nd"
                        End If

                    ElseIf prest_2x = "V" Then
                        ' Only the first V row is imported, and any later ones are dropped.
                        ' Example: three V rows give one VI tariff, with the first row's Tariffa.
                        If esisteVisita = True Then
                            daImportare = False
                        Else
                            esisteVisita = True
                            rec_tariffa.prestazione = "VI"
                            rec_tariffa.tipo = systemDB.VociLingua(9999, "Visita")
                        End If

                    ElseIf prest_2x = "VC" Then
                        rec_tariffa.prestazione = "VA"

                        If ris.campi("Tipo").IsNull = False Then
                            rec_tariffa.tipo = ris.campi("Tipo").Valore.ToString
                        Else
                            rec_tariffa.tipo = "nd"
                        End If

                    ElseIf prest_2x = "S" Then
                        rec_tariffa.prestazione = "S"
                        rec_tariffa.tipo = systemDB.VociLingua(9999, "Sopralluogo")

                    Else
                        daImportare = False

                    End If

                End If

                ' Tariffa is converted to Single even for rows that are about to be dropped. A
                ' non-numeric value would therefore throw and roll back everything.
                If ris.campi("Tariffa").IsNull = False Then
                    rec_tariffa.tariffa = CType(ris.campi("Tariffa".ToString).Valore, Single)
                End If

                If daImportare = True Then
                    ' A tariff that fails DatiValidi is dropped without being counted.
                    If rec_tariffa.DatiValidi(False) = True Then
                        If g_errore = False Then
                            ' avvio la transazione
                            _db.TransBegin(True)
                            g_errore = True
                        End If

                        newCodice = Table_Tariffe_Insert(rec_tariffa, False)

                        If newCodice <= 0 Then
                            _db.TransRollBack()
                            ris.Chiudi()
                            conn.Chiudi()

                            If VersioniCustom.CustPermesso("sviluppo") = True Then
                                MsgBox("ERRORE IN: " & errore)
                            End If

                            Return False
                        End If
                    End If

                End If

                MainMenu.ProgressBar_Incrementa()

                ris.MoveNext()
            Loop
            ris.Chiudi()

            ' The source connection is closed before the commit. No cursor on the archive is still
            ' in use at this point.
            conn.Chiudi()

            ' The commit happens only if some insert opened a transaction. An archive with nothing
            ' to import returns True without touching _db.
            If g_errore = True Then
                ' commit della transazione
                _db.TransCommit()
                g_errore = False
            End If


            Return True

        Catch ex As Exception
            ' Any exception, including a type conversion failure or a duplicate key added to one
            ' of the dictionaries, ends up here. It is reported first, and the developer message
            ' then names the last table and code stored in errore.
            ExceptionMessage(ex)

            If VersioniCustom.CustPermesso("sviluppo") = True Then
                MsgBox("ERRORE IN: " & errore)
            End If

            conn.Chiudi()

            ' The rollback runs only when a transaction was opened. An exception during the
            ' version check or the first reads needs no database cleanup.
            If g_errore = True Then
                _db.TransRollBack()
            End If

            Return False
        End Try

    End Function


#End Region

End Class
