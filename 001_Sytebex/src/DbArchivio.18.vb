' Copies a chosen set of companies and workers, with their dependent records, from another
' DbArchivio into this one, and then copies the print records that still refer to something
' imported. The destination assigns new codes, so each inserted company, group, worker and print
' record stores an origin-to-destination code pair in a dictionary. Every child record has its
' foreign key rewritten through these maps before it is validated and inserted. Company parent
' links and print cross-references are resolved in later passes, once their targets exist. The run
' uses one transaction on _db, opened just before the first insert and committed at the end. A
' failed insert or update, or any exception, rolls the transaction back, while records that fail
' validation or have unresolved references are only skipped and counted.
Partial Public Class DbArchivio

    ''' <summary>
    ''' Returns True when the run commits, even if records were skipped; callers read
    ''' recordNonImportati for that count. Returns False after a rollback, caused either by an
    ''' insert or update returning a code of zero or less or by a caught exception. Order matters:
    ''' companies and their groups come first, then parent links, then workers, whose work-history
    ''' rows need both company and group maps, and last the print records, which need the worker and
    ''' company maps.
    ''' </summary>
    Function ImportaDati(ByVal origine As DbArchivio, ByVal elencoDitte As List(Of Integer), ByVal elencoLavoratori As List(Of Integer), ByRef recordNonImportati As Integer) As Boolean
        ' Keyed by origin worker code and filled as each worker is inserted; every lav_* child
        ' loop and docKey(5) of the print records read it.
        Dim corrispondenzaID As New Dictionary(Of Integer, Integer) ' <num archivio di origine, num archivio di arrivo>
        Dim corrispondenzaIDditte As New Dictionary(Of Integer, Integer) ' <num archivio di origine, num archivio di arrivo>
        ' Filled only from company groups that were actually inserted; lav_anamLav rows use it to
        ' rewrite codGruppo, and a row whose group is missing here is skipped.
        Dim corrispondenzaIDgruppi As New Dictionary(Of Integer, Integer) ' <num archivio di origine, num archivio di arrivo>
        ' Filled during the print loop itself, so a docKey(9) reference can resolve only to a
        ' print record inserted earlier in that same loop.
        Dim corrispondenzaIDstampa As New Dictionary(Of Integer, Integer) ' <num archivio di origine, num archivio di arrivo>
        ' Reused as the list of origin child codes for each child table in turn, and finally for
        ' the print records.
        Dim elencoCodici As New List(Of Integer)
        ' Set just before the first insert; if no company or worker passes validation, no
        ' transaction is ever opened and nothing is written.
        Dim transOpen As Boolean = False
        Try

            ' The counter is reset here, so its value on return covers only this run. It counts
            ' companies, workers and child records skipped for invalid data or an unresolved
            ' reference; print records left out are not counted.
            recordNonImportati = 0
            corrispondenzaIDditte.Clear()
            corrispondenzaIDgruppi.Clear()
            corrispondenzaID.Clear()
            corrispondenzaIDstampa.Clear()
            ' Both caller lists are sorted in place and come back in ascending order; companies
            ' and workers are then inserted in ascending origin-code order.
            elencoDitte.Sort()
            elencoLavoratori.Sort()

            For Each codOld As Integer In elencoDitte
                Dim rec_ditta_edit As New Record_Ditte
                ' The company is read from the origin archive, so its codice and codPadre still
                ' use origin numbering.
                rec_ditta_edit = origine.Table_Ditte_Get(codOld, True)

                ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                If Not rec_ditta_edit.DatiValidi(False) Then
                    ' A rejected company gets no map entry, so its child lists are never read and
                    ' add nothing to the counter. Companies, work-history rows and print records
                    ' that point at it are later treated as unresolved.
                    recordNonImportati += 1
                    Continue For
                End If
                Dim codDitta_orig As Integer = rec_ditta_edit.codice
                Dim newcod As Integer
                ' The transaction opens only before the first real insert, so records rejected
                ' ahead of it never open one. The worker loop repeats this check for runs where no
                ' company was inserted.
                If Not transOpen Then
                    _db.TransBegin(False)
                    transOpen = True
                End If
                ' The insert returns the destination code. The stored record still carries the
                ' origin codPadre, which the second company loop rewrites once every selected
                ' company has a code.
                newcod = Table_Ditte_Insert(rec_ditta_edit, False)
                ' A code of zero or less counts as a failed insert: everything inserted so far in
                ' this run is rolled back and the method returns False.
                If newcod <= 0 Then
                    _db.TransRollBack()
                    Return False
                End If
                ' A company code listed twice in elencoDitte is inserted twice and then makes Add
                ' throw, which the Catch turns into a rollback and a False result.
                corrispondenzaIDditte.Add(codDitta_orig, newcod)
                ' The progress bar advances once per inserted record, here and in every child
                ' loop.
                MainMenu.ProgressBar_Incrementa()


                ' --- allegati ditta ---
                elencoCodici = origine.GetElencoCodici("ElencoRec_ditte_allegati", codDitta_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' Child codes come from the origin list ElencoRec_ditte_allegati for the current
                ' origin company; sorting makes them insert in ascending origin order.
                elencoCodici.Sort()
                For Each codOld_all As Integer In elencoCodici
                    Dim rec_ditte_allegati_edit As New Record_Ditte_Allegati
                    Dim esegui As Boolean = True

                    rec_ditte_allegati_edit = origine.Table_DitteAllegati_Get(codOld_all, True)
                    ' The child's codDitta is rewritten through the company map. A child whose
                    ' codDitta is not among the companies inserted so far is skipped and counted.
                    If corrispondenzaIDditte.ContainsKey(rec_ditte_allegati_edit.codDitta) Then
                        rec_ditte_allegati_edit.codDitta = corrispondenzaIDditte(rec_ditte_allegati_edit.codDitta)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_ditte_allegati_edit.DatiValidi(False) Then
                            ' Validation runs after the key is rewritten, so it checks the record
                            ' with the destination company code.
                            recordNonImportati += 1
                        Else
                            ' A failed child insert undoes the whole run, including companies and
                            ' children already inserted, not just this record.
                            If Table_DitteAllegati_Insert(rec_ditte_allegati_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next


                ' --- gruppi ditta ---
                elencoCodici = origine.GetElencoCodici("ElencoRec_ditte_gruppi", codDitta_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' Groups follow the same steps as attachments, but their codes are also mapped
                ' because work-history rows of workers refer to them.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_ditte_gruppi_edit As New Record_Ditte_Gruppi
                    Dim esegui As Boolean = True

                    rec_ditte_gruppi_edit = origine.Table_DitteGruppi_Get(codOld_elenco, True)
                    If corrispondenzaIDditte.ContainsKey(rec_ditte_gruppi_edit.codDitta) Then
                        rec_ditte_gruppi_edit.codDitta = corrispondenzaIDditte(rec_ditte_gruppi_edit.codDitta)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_ditte_gruppi_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            ' The origin group code is read from the record before the insert and
                            ' becomes the key in the group map.
                            Dim codOld_inserimento As Integer = rec_ditte_gruppi_edit.codice
                            Dim newcod_update As Integer = Table_DitteGruppi_Insert(rec_ditte_gruppi_edit, False)
                            If newcod_update <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            ' Example: origin group 15 inserted as 203 stores 15→203, so a
                            ' lav_anamLav row with codGruppo 15 is later saved with 203.
                            corrispondenzaIDgruppi.Add(codOld_inserimento, newcod_update)
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next


                ' --- mansioni ditta ---
                elencoCodici = origine.GetElencoCodici("ElencoRec_ditte_mansioni", codDitta_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' Rows from ElencoRec_ditte_mansioni are copied with only codDitta rewritten; no
                ' map is kept because nothing later in this method refers to them.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_ditte_mansioni_edit As New Record_Ditte_Mansioni
                    Dim esegui As Boolean = True

                    rec_ditte_mansioni_edit = origine.Table_DitteMansioni_Get(codOld_elenco, True)
                    If corrispondenzaIDditte.ContainsKey(rec_ditte_mansioni_edit.codDitta) Then
                        rec_ditte_mansioni_edit.codDitta = corrispondenzaIDditte(rec_ditte_mansioni_edit.codDitta)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_ditte_mansioni_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_DitteMansioni_Insert(rec_ditte_mansioni_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next


                ' --- note di ditta ---
                elencoCodici = origine.GetElencoCodici("ElencoRec_ditte_note", codDitta_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' Company notes go through the same remap, validate and insert steps, with no code
                ' map kept.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_ditte_note_edit As New Record_Ditte_Note
                    Dim esegui As Boolean = True

                    rec_ditte_note_edit = origine.Table_DitteNote_Get(codOld_elenco, True)
                    If corrispondenzaIDditte.ContainsKey(rec_ditte_note_edit.codDitta) Then
                        rec_ditte_note_edit.codDitta = corrispondenzaIDditte(rec_ditte_note_edit.codDitta)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_ditte_note_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_DitteNote_Insert(rec_ditte_note_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next


                ' --- sopralluoghi di ditta ---
                elencoCodici = origine.GetElencoCodici("ElencoRec_ditte_sopralluoghi", codDitta_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' Rows from ElencoRec_ditte_sopralluoghi follow the same steps as notes, and no
                ' map is kept for them either.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_ditte_SOP_edit As New Record_Ditte_Sopralluoghi
                    Dim esegui As Boolean = True

                    rec_ditte_SOP_edit = origine.Table_DitteSopralluoghi_Get(codOld_elenco, True)
                    If corrispondenzaIDditte.ContainsKey(rec_ditte_SOP_edit.codDitta) Then
                        rec_ditte_SOP_edit.codDitta = corrispondenzaIDditte(rec_ditte_SOP_edit.codDitta)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_ditte_SOP_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_DitteSopralluoghi_Insert(rec_ditte_SOP_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next
            Next


            ' SECONDO LOOP PER DITTA:
            ' AGGIORNAMENTO DEL CAMPO "CODICE PADRE" PER LE DITTE COLLEGATE, CHE NEL PRIMO LOOP NON ERANO STATE IMPORTATE TUTTE
            For Each codDitta_orig As Integer In elencoDitte
                Dim rec_ditta_edit As New Record_Ditte
                Dim codDitta_new As Integer = 0
                Dim codDittaPadre_orig As Integer = 0
                ' Companies rejected in the first loop have no destination record to fix.
                If Not corrispondenzaIDditte.ContainsKey(codDitta_orig) Then
                    Continue For
                End If
                codDitta_new = corrispondenzaIDditte(codDitta_orig)
                ' The record is read again from this archive by its destination code, so the
                ' update starts from the stored values.
                rec_ditta_edit = Table_Ditte_Get(codDitta_new, True)
                ' codPadre still holds the origin code copied at insert time.
                codDittaPadre_orig = rec_ditta_edit.codPadre

                ' Example: origin company 7 with parent 3 is imported as 42 and company 3 as 41;
                ' record 42 has codPadre 3, which becomes 41. If company 3 was not selected or
                ' failed validation, codPadre becomes 0. Companies with no parent are left
                ' untouched.
                If codDittaPadre_orig > 0 Then
                    If corrispondenzaIDditte.ContainsKey(codDittaPadre_orig) Then
                        rec_ditta_edit.codPadre = corrispondenzaIDditte(codDittaPadre_orig)
                    Else
                        rec_ditta_edit.codPadre = 0   ' se non è presente tra quelle da importare, il legame di dipendenza viene cancellato
                    End If
                    ' A failed update rolls back the whole import, the same as a failed insert.
                    If Table_Ditte_Update(rec_ditta_edit, False) <= 0 Then
                        _db.TransRollBack()
                        Return False
                    End If
                End If
            Next


            ' LAVORATORI 
            For Each codOLDlav As Integer In elencoLavoratori
                Dim rec_lav_edit As New Record_Lav
                ' The worker is read from the origin archive, so it still uses origin numbering.
                rec_lav_edit = origine.Table_Lav_Get(codOLDlav, True)
                ' codDitta, descrDitta, codGruppo, maxAnagr and maxLav are zeroed or emptied
                ' before validation, so the imported worker has no current company link. Company
                ' references survive only in its lav_anamLav rows.
                rec_lav_edit.codDitta = 0
                rec_lav_edit.descrDitta = ""
                rec_lav_edit.codGruppo = 0
                rec_lav_edit.maxAnagr = 0
                rec_lav_edit.maxLav = 0
                ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                If Not rec_lav_edit.DatiValidi(False, True) Then
                    ' Uses the two-argument DatiValidi. A rejected worker gets no map entry, so
                    ' none of its child lists is read.
                    recordNonImportati += 1
                    Continue For
                End If
                Dim codLav_orig As Integer = rec_lav_edit.codice
                Dim newcod As Integer
                ' Opens the transaction here when no company was inserted before the first valid
                ' worker.
                If Not transOpen Then
                    _db.TransBegin(False)
                    transOpen = True
                End If
                newcod = Table_Lav_Insert(rec_lav_edit, False)
                If newcod <= 0 Then
                    _db.TransRollBack()
                    Return False
                End If
                ' A worker code listed twice in elencoLavoratori is inserted twice and then makes
                ' Add throw, which ends in the Catch rollback.
                corrispondenzaID.Add(codLav_orig, newcod)
                MainMenu.ProgressBar_Incrementa()

                ' lav accert richiesti
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_accertRichiesti", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' Each worker child table below follows the company-child pattern: list by origin
                ' worker code, rewrite codLav, validate, insert, and abort the whole run on a
                ' failed insert.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_accertRich_edit As New Record_Lav_AccertRichiesti
                    Dim esegui As Boolean = True

                    rec_lav_accertRich_edit = origine.Table_LavAccertRichiesti_Get(codOld_elenco, True)
                    ' A child whose codLav is not a worker inserted so far is skipped and counted.
                    If corrispondenzaID.ContainsKey(rec_lav_accertRich_edit.codLav) Then
                        rec_lav_accertRich_edit.codLav = corrispondenzaID(rec_lav_accertRich_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_accertRich_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavAccertRichiesti_Insert(rec_lav_accertRich_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_allegati
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_allegati", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' Worker attachments need only the codLav rewrite.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_allegati_edit As New Record_Lav_Allegati
                    Dim esegui As Boolean = True

                    rec_lav_allegati_edit = origine.Table_LavAllegati_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_allegati_edit.codLav) Then
                        rec_lav_allegati_edit.codLav = corrispondenzaID(rec_lav_allegati_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_allegati_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavAllegati_Insert(rec_lav_allegati_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_anagrafica
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_anagrafica", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_anagrafica rows use an insert overload with a third argument, also passed as
                ' False.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_anagrafica_edit As New Record_Lav_Anagrafica
                    Dim esegui As Boolean = True

                    rec_lav_anagrafica_edit = origine.Table_LavAnagrafica_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_anagrafica_edit.codLav) Then
                        rec_lav_anagrafica_edit.codLav = corrispondenzaID(rec_lav_anagrafica_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_anagrafica_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavAnagrafica_Insert(rec_lav_anagrafica_edit, False, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_anamFam
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_anamFam", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_anamFam rows need only the codLav rewrite.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_anamFam_edit As New Record_Lav_AnamFam
                    Dim esegui As Boolean = True

                    rec_lav_anamFam_edit = origine.Table_LavAnamFam_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_anamFam_edit.codLav) Then
                        rec_lav_anamFam_edit.codLav = corrispondenzaID(rec_lav_anamFam_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_anamFam_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavAnamFam_Insert(rec_lav_anamFam_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_anamFis
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_anamFis", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_anamFis rows need only the codLav rewrite.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_anamFis_edit As New Record_Lav_AnamFis
                    Dim esegui As Boolean = True

                    rec_lav_anamFis_edit = origine.Table_LavAnamFis_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_anamFis_edit.codLav) Then
                        rec_lav_anamFis_edit.codLav = corrispondenzaID(rec_lav_anamFis_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_anamFis_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavAnamFis_Insert(rec_lav_anamFis_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_anamLav
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_anamLav", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_anamLav is the only worker table that also refers to companies and groups,
                ' so its rows get two extra remapping steps after codLav.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_anamLav_edit As New Record_Lav_AnamLav
                    Dim esegui As Boolean = True

                    rec_lav_anamLav_edit = origine.Table_LavAnamLav_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_anamLav_edit.codLav) Then
                        rec_lav_anamLav_edit.codLav = corrispondenzaID(rec_lav_anamLav_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' A codDitta of 0 means no company link and is left as it is; the group
                        ' step below still runs on codGruppo.
                        Dim old_codDitta As Integer = rec_lav_anamLav_edit.codDitta
                        If old_codDitta <> 0 Then
                            ' se il codice della ditta corr. al record esiste, lo aggiorna con il nuovo codice. 
                            ' Altrimenti conserva il nome della ditta indicata verificandone la presenza nel D_archivio_ausiliario. Se assente, il record viene escluso dall'import
                            If corrispondenzaIDditte.ContainsKey(old_codDitta) Then
                                rec_lav_anamLav_edit.codDitta = corrispondenzaIDditte(old_codDitta)
                            Else
                                Dim descrDitta As String = ""

                                ' Asks the origin archive for the D_nomeDittaReparto attribute of
                                ' the unmapped company. An empty result drops the row and counts
                                ' it.
                                descrDitta = origine.GetAttributo("D_nomeDittaReparto", old_codDitta, New Date(1900, 1, 1), New Date(1900, 1, 1), "", 0)
                                If descrDitta = "" Then
                                    esegui = False
                                    recordNonImportati += 1
                                Else
                                    ' The row keeps only the name. codDitta and codGruppo are
                                    ' zeroed so they cannot point at an unrelated destination
                                    ' company or group, and the zero codGruppo makes the group
                                    ' step below skip its lookup.
                                    rec_lav_anamLav_edit.codDitta = 0
                                    rec_lav_anamLav_edit.codGruppo = 0
                                    rec_lav_anamLav_edit.descrDitta = descrDitta
                                End If
                            End If
                        End If
                    End If

                    If esegui Then
                        ' Works on the codGruppo left by the company step: the origin group code
                        ' when the company was mapped or absent, or 0 after the name fallback.
                        Dim old_codGruppo As Integer = rec_lav_anamLav_edit.codGruppo
                        If old_codGruppo <> 0 Then
                            ' se il codice del gruppo corr. al record esiste, lo aggiorna con il nuovo codice. Altrimenti il record viene escluso dall'import
                            If corrispondenzaIDgruppi.ContainsKey(old_codGruppo) Then
                                ' Example: codGruppo 15 with 15→203 in the group map becomes 203.
                                ' A group not in the map, such as one that failed validation in
                                ' the company loop, drops the row and counts it.
                                rec_lav_anamLav_edit.codGruppo = corrispondenzaIDgruppi(old_codGruppo)
                            Else
                                esegui = False
                                recordNonImportati += 1
                            End If
                        End If
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_anamLav_edit.DatiValidi(False, True) Then
                            recordNonImportati += 1
                        Else
                            ' Uses the insert overload with two extra False arguments, like
                            ' lav_anagrafica rows.
                            If Table_LavAnamLav_Insert(rec_lav_anamLav_edit, False, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_anamPatRem
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_anamPatRem", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_anamPatRem rows need only the codLav rewrite.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_anamPatRem_edit As New Record_Lav_AnamPatRem
                    Dim esegui As Boolean = True

                    rec_lav_anamPatRem_edit = origine.Table_LavAnamPatRem_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_anamPatRem_edit.codLav) Then
                        rec_lav_anamPatRem_edit.codLav = corrispondenzaID(rec_lav_anamPatRem_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_anamPatRem_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavAnamPatRem_Insert(rec_lav_anamPatRem_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_diarioAssist
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_diarioAssist", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_diarioAssist rows need only the codLav rewrite.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_diarioAssist_edit As New Record_Lav_DiarioAssist
                    Dim esegui As Boolean = True

                    rec_lav_diarioAssist_edit = origine.Table_LavDiarioAssist_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_diarioAssist_edit.codLav) Then
                        rec_lav_diarioAssist_edit.codLav = corrispondenzaID(rec_lav_diarioAssist_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_diarioAssist_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavDiarioAssist_Insert(rec_lav_diarioAssist_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_esami
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_esami", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_anamLav, lav_esami, lav_giudizi, lav_infortuni, lav_note and
                ' lav_vaccinazioni are checked with DatiValidi(False, True); the other worker
                ' tables use DatiValidi(False).
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_esami_edit As New Record_Lav_Esami
                    Dim esegui As Boolean = True

                    rec_lav_esami_edit = origine.Table_LavEsami_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_esami_edit.codLav) Then
                        rec_lav_esami_edit.codLav = corrispondenzaID(rec_lav_esami_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_esami_edit.DatiValidi(False, True) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavEsami_Insert(rec_lav_esami_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_giudizi
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_giudizi", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_giudizi rows: codLav rewrite, then two-argument validation.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_giudizi_edit As New Record_Lav_Giudizi
                    Dim esegui As Boolean = True

                    rec_lav_giudizi_edit = origine.Table_LavGiudizi_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_giudizi_edit.codLav) Then
                        rec_lav_giudizi_edit.codLav = corrispondenzaID(rec_lav_giudizi_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_giudizi_edit.DatiValidi(False, True) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavGiudizi_Insert(rec_lav_giudizi_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_infortuni
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_infortuni", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_infortuni rows: codLav rewrite, then two-argument validation.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_infortuni_edit As New Record_Lav_Infortuni
                    Dim esegui As Boolean = True

                    rec_lav_infortuni_edit = origine.Table_LavInfortuni_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_infortuni_edit.codLav) Then
                        rec_lav_infortuni_edit.codLav = corrispondenzaID(rec_lav_infortuni_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_infortuni_edit.DatiValidi(False, True) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavInfortuni_Insert(rec_lav_infortuni_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_note
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_note", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_note rows: codLav rewrite, then two-argument validation.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_note_edit As New Record_Lav_Note
                    Dim esegui As Boolean = True

                    rec_lav_note_edit = origine.Table_LavNote_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_note_edit.codLav) Then
                        rec_lav_note_edit.codLav = corrispondenzaID(rec_lav_note_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_note_edit.DatiValidi(False, True) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavNote_Insert(rec_lav_note_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_vaccinazioni
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_vaccinazioni", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_vaccinazioni rows: codLav rewrite, then two-argument validation.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_vaccinaz_edit As New Record_Lav_Vaccinazioni
                    Dim esegui As Boolean = True

                    rec_lav_vaccinaz_edit = origine.Table_LavVaccinazioni_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_vaccinaz_edit.codLav) Then
                        rec_lav_vaccinaz_edit.codLav = corrispondenzaID(rec_lav_vaccinaz_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_vaccinaz_edit.DatiValidi(False, True) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavVaccinazioni_Insert(rec_lav_vaccinaz_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next

                ' lav_visite
                elencoCodici = origine.GetElencoCodici("ElencoRec_lav_visite", codLav_orig, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
                ' lav_visite rows: codLav rewrite, then one-argument validation.
                elencoCodici.Sort()
                For Each codOld_elenco As Integer In elencoCodici
                    Dim rec_lav_Visite_edit As New Record_Lav_Visite
                    Dim esegui As Boolean = True

                    rec_lav_Visite_edit = origine.Table_LavVisite_Get(codOld_elenco, True)
                    If corrispondenzaID.ContainsKey(rec_lav_Visite_edit.codLav) Then
                        rec_lav_Visite_edit.codLav = corrispondenzaID(rec_lav_Visite_edit.codLav)
                    Else
                        esegui = False
                        recordNonImportati += 1
                    End If

                    If esegui Then
                        ' controllo valore e coerenza dei dati. Se lo verifica OK, lo esegue
                        If Not rec_lav_Visite_edit.DatiValidi(False) Then
                            recordNonImportati += 1
                        Else
                            If Table_LavVisite_Insert(rec_lav_Visite_edit, False) <= 0 Then
                                _db.TransRollBack()
                                Return False
                            End If
                            MainMenu.ProgressBar_Incrementa()
                        End If
                    End If
                Next
            Next

            ' importazione tabella stampe
            elencoCodici = origine.GetElencoCodici("ElencoRec_stampe", 0, New Date(1900, 1, 1), New Date(1900, 1, 1), "", False)
            ' Lists every print record of the origin archive, with 0 as the filter code, not only
            ' those of the selected entries; the docKey checks below decide which ones are copied.
            elencoCodici.Sort()
            For Each codOld_elenco As Integer In elencoCodici
                Dim rec_stampa_tes_edit As New Record_Stampa_Tes
                ' A print record is copied only if its docKey(5) or docKey(7) resolves to an
                ' imported worker or company.
                Dim esegui As Boolean = False
                Dim codOld As Integer

                rec_stampa_tes_edit = origine.Table_Stampa_Get(codOld_elenco, True)
                ' A numeric docKey(5) is treated as an origin worker code and rewritten to the
                ' destination code. A numeric but unmapped value is replaced by the literal @@@@@,
                ' and a non-numeric value is left unchanged.
                If IsNumeric(rec_stampa_tes_edit.docKey(5)) Then
                    codOld = CInt(rec_stampa_tes_edit.docKey(5))
                    If corrispondenzaID.ContainsKey(codOld) Then
                        rec_stampa_tes_edit.docKey(5) = corrispondenzaID(codOld).ToString
                        esegui = True
                    Else
                        rec_stampa_tes_edit.docKey(5) = "@@@@@"
                    End If
                End If
                ' docKey(7) is handled the same way through the company map. Example: docKey(5)
                ' "8", with worker 8 not imported, becomes @@@@@; docKey(7) "3", with 3→41,
                ' becomes "41"; and the record is still copied.
                If IsNumeric(rec_stampa_tes_edit.docKey(7)) Then
                    codOld = CInt(rec_stampa_tes_edit.docKey(7))
                    If corrispondenzaIDditte.ContainsKey(codOld) Then
                        rec_stampa_tes_edit.docKey(7) = corrispondenzaIDditte(codOld).ToString
                        esegui = True
                    Else
                        rec_stampa_tes_edit.docKey(7) = "@@@@@"
                    End If
                End If
                ' docKey(9) is remapped only for records that will be copied.
                If esegui Then
                    If IsNumeric(rec_stampa_tes_edit.docKey(9)) Then
                        codOld = CInt(rec_stampa_tes_edit.docKey(9))
                        ' The print map grows while this loop runs in ascending origin order. So
                        ' docKey(9) "10" becomes the new code of print 10 only if print 10 was
                        ' copied earlier in this loop; otherwise it becomes @@@@@.
                        If corrispondenzaIDstampa.ContainsKey(codOld) Then
                            rec_stampa_tes_edit.docKey(9) = corrispondenzaIDstampa(codOld).ToString
                        Else
                            rec_stampa_tes_edit.docKey(9) = "@@@@@"
                        End If
                    End If
                End If

                If esegui Then
                    Dim newcod_stampa As Integer = Table_Stampa_Insert(rec_stampa_tes_edit, False)
                    If newcod_stampa <= 0 Then
                        _db.TransRollBack()
                        Return False
                    End If
                    ' Keyed by the listed origin print code, which is what docKey(9) of later
                    ' records is looked up against.
                    corrispondenzaIDstampa.Add(codOld_elenco, newcod_stampa)
                End If
                ' Unlike the other loops, the progress bar advances for every print record
                ' examined, whether it was copied or not.
                MainMenu.ProgressBar_Incrementa()
            Next


            ' One commit covers companies, parent links, workers, their children and print records
            ' together.
            If transOpen Then
                _db.TransCommit()
                transOpen = False
            End If

            ' True even when recordNonImportati is above zero.
            ImportaDati = True

        Catch ex As Exception
            ' Any exception, including Add on a duplicate key or one thrown by a Get, Insert or
            ' Update call, is reported through ExceptionMessage before the rollback.
            ExceptionMessage(ex)
            ' Rolls back only if a transaction was begun; an exception before the first insert
            ' leaves nothing to undo.
            If transOpen Then
                _db.TransRollBack()
            End If
            ImportaDati = False
        End Try
    End Function


End Class
