' Runs bulk maintenance on the archive's company and worker records. It copies a protocol's twelve
' exam and period slots and its risk list onto matching job-role records, builds a flat
' node-and-link tree of companies, roles and risks, moves attachment paths to a new folder, and
' switches the Attivo flag. AggiornaProtocolliDaPR, AggiornaMansioneLav and CambiaPathAllegati
' share one pattern: load a record by code, change it, check it with DatiValidi, insert it, then
' mark the source code inactive through Ri_Dis_Attiva with its own transaction turned off. That
' way the caller's single _db transaction covers both the insert and the deactivation, and the
' first negative result or exception rolls everything back. Most functions return 1 on success and
' -1 on failure, while Ri_Dis_Attiva passes back its command result.
Imports System.Collections.Generic
Imports System.Linq
Imports LR
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports GestioneFiles


Partial Public Class DbArchivio

    ''' <summary>
    ''' Applies every protocol from systemDB to the records whose role description matches the
    ''' protocol's mansione. With tipo "D" it works on company roles and with "L" on worker
    ''' job-history records. Any other tipo only advances the progress bar and returns 1. Returns 0
    ''' when there are no protocols, 1 when the loop completes (even if nothing was written), and -1
    ''' after rolling back on the first failure.
    ''' </summary>
    Friend Function AggiornaProtocolliDaPR(tipo As String) As Integer
        Dim listaProtocolliPR As New List(Of ProtocolloMansione)
        Dim listaCodiciAnag As New List(Of Integer)

        Dim flagTrans As Boolean = False
        Dim result As Integer

        Try
            listaProtocolliPR = FunzioniLoc.systemDB.getProtocolliMansione()

            ' An empty protocol list returns before any progress step or transaction.
            If (listaProtocolliPR.Count = 0) Then
                Return 0
            End If

            ' The progress bar advances once here, once per matched record and once per protocol.
            ' For example, two protocols matching three records in total give 1 + 3 + 2 = 6 steps.
            MainMenu.ProgressBar_Incrementa()
            For Each protocolloPR As ProtocolloMansione In listaProtocolliPR
                If (tipo = "D") Then
                    listaCodiciAnag = GetElencoCodici("ElencoMansioniDitta_descMansione", 0, #1/1/1900#, #1/1/1900#, protocolloPR.mansione, False)
                    For Each codiceMans As Integer In listaCodiciAnag
                        Dim RecordMans As New Record_Ditte_Mansioni
                        RecordMans = Table_DitteMansioni_Get(codiceMans, True)

                        ' The code is cleared before the insert. The row that was loaded,
                        ' identified by codiceMans, is afterwards deactivated rather than
                        ' overwritten.
                        RecordMans.codice = 0

                        ' Copies exactly slots 0 to 11, so both protocol arrays must hold at least
                        ' twelve entries.
                        For jj As Integer = 0 To 11
                            RecordMans.esami(jj) = protocolloPR.esami(jj)
                            RecordMans.periodi(jj) = protocolloPR.periodi(jj)
                        Next

                        ' The role's existing risks are dropped and replaced by the protocol's
                        ' risk names, each tagged "D".
                        RecordMans.elencoRischi.Clear()
                        For Each rischio As String In protocolloPR.elencoRischi
                            Dim recRischio As New Record_Rischi
                            recRischio.Reset(True)
                            recRischio.tipo = "D"
                            recRischio.rischio = rischio
                            RecordMans.elencoRischi.Add(recRischio)
                        Next

                        RecordMans.mod_data = Now.Date
                        RecordMans.mod_user = actUser.CF

                        ' A record that fails validation is skipped with result 0 and does not
                        ' abort the run. The transaction opens lazily, so a run with no valid
                        ' record never opens one.
                        If (RecordMans.DatiValidi(True)) Then
                            If (flagTrans = False) Then
                                _db.TransBegin(False)
                                flagTrans = True
                            End If
                            result = Table_DitteMansioni_Insert(RecordMans, False)
                        Else
                            result = 0
                        End If

                        If (result < 0) Then
                            _db.TransRollBack()
                            flagTrans = False
                            Return -1
                        End If

                        ' Only a positive insert result deactivates the source role. A zero result
                        ' leaves it active and unchanged.
                        If (result > 0) Then
                            ' The deactivation runs inside the open transaction and its result is
                            ' checked, so a failed deactivation undoes the insert.
                            If (Ri_Dis_Attiva("D_Mansione", codiceMans, "N", False) < 0) Then
                                _db.TransRollBack()
                                flagTrans = False
                                Return -1
                            End If
                        End If

                        MainMenu.ProgressBar_Incrementa()
                    Next
                ElseIf (tipo = "L") Then
                    ' Same steps as the "D" branch, applied to worker job-history records. It uses
                    ' their own validation and insert overloads and tags the copied risks "L".
                    listaCodiciAnag = GetElencoCodici("ElencoAnamLavAtt_descMansione", 0, #1/1/1900#, #1/1/1900#, protocolloPR.mansione, False)
                    For Each codiceAnagLav As Integer In listaCodiciAnag
                        Dim RecordAnamLav As New Record_Lav_AnamLav
                        RecordAnamLav = Table_LavAnamLav_Get(codiceAnagLav, True)

                        RecordAnamLav.codice = 0

                        For jj As Integer = 0 To 11
                            RecordAnamLav.esami(jj) = protocolloPR.esami(jj)
                            RecordAnamLav.periodi(jj) = protocolloPR.periodi(jj)
                        Next

                        RecordAnamLav.elencoRischi.Clear()
                        For Each rischio As String In protocolloPR.elencoRischi
                            Dim recRischio As New Record_Rischi
                            recRischio.Reset(True)
                            recRischio.tipo = "L"
                            recRischio.rischio = rischio
                            RecordAnamLav.elencoRischi.Add(recRischio)
                        Next

                        RecordAnamLav.mod_data = Now.Date
                        RecordAnamLav.mod_user = actUser.CF

                        If (RecordAnamLav.DatiValidi(True, False)) Then
                            If (flagTrans = False) Then
                                _db.TransBegin(False)
                                flagTrans = True
                            End If

                            result = Table_LavAnamLav_Insert(RecordAnamLav, False, True)
                        Else
                            result = 0
                        End If

                        ' The rollback here also undoes every record already inserted for earlier
                        ' protocols in this call.
                        If (result < 0) Then
                            _db.TransRollBack()
                            flagTrans = False
                            Return -1
                        End If

                        If (result > 0) Then
                            If (Ri_Dis_Attiva("L_AnamLav", codiceAnagLav, "N", False) < 0) Then
                                _db.TransRollBack()
                                flagTrans = False
                                Return -1
                            End If
                        End If

                        MainMenu.ProgressBar_Incrementa()
                    Next

                End If

                MainMenu.ProgressBar_Incrementa()

            Next

            ' Commits only if some valid record opened the transaction.
            If (flagTrans) Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)

            ' On an exception, anything written since the lazy TransBegin is undone.
            If (flagTrans) Then _db.TransRollBack()

            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Builds two flat lists from the archive: nodes (elencoLib) and parent/child links
    ''' (elencoLink). Codes are numbered 1, 2, 3 and so on in visit order. Example: a company with
    ''' two roles, the first having one risk, yields nodes 1 "L", 2 "M", 3 "R", 4 "M" and links
    ''' (1,2), (2,3), (1,4).
    ''' </summary>
    Friend Function EstrapolaPR_DaArchivio(ByRef elencoLib As List(Of Record_PR_Lib), ByRef elencoLink As List(Of Record_PR_Link)) As Integer
        Dim elencoCodici As New List(Of Integer)
        Dim idLingua As Short

        Dim recLib As New Record_PR_Lib
        Dim recLink As New Record_PR_Link
        Dim prCodice As Integer = 0
        Try
            ' Both ByRef lists are emptied first, so the caller never sees entries from an earlier
            ' call.
            elencoLib.Clear()
            elencoLink.Clear()
            idLingua = systemDB.LinguaCorrenteIndice

            ' Only the company codes returned by this query are visited. Each one costs a separate
            ' Table_Ditte_Get call.
            elencoCodici = GetElencoCodici("ElencoRec_ditte", 0, #1/1/1900#, #1/1/1900#, "att", False)
            For Each ditCodice As Integer In elencoCodici
                Dim elencoMans As New List(Of Integer)
                Dim rdit As Record_Ditte = Table_Ditte_Get(ditCodice, False)

                ' A company with an empty ragSoc is skipped together with all its roles, and no
                ' code is consumed for it.
                If (rdit.ragSoc <> "") Then
                    prCodice = prCodice + 1
                    ' Saved because prCodice keeps advancing through roles and risks. Each role
                    ' link needs the company's own code as its parent.
                    Dim ditPrCode As Integer = prCodice
                    recLib.Reset(True)
                    recLib.codice = prCodice
                    recLib.tipo = "L"
                    ' Only the current language's slot is written. The index is used as one-based,
                    ' so the slot is idLingua - 1.
                    recLib.descrizione(idLingua - 1) = rdit.ragSoc
                    elencoLib.Add(recLib)

                    ' cerca le mansioni PRESENTI E NON del'azienda
                    elencoMans = GetElencoCodici("ElencoMansioniDitta", ditCodice, #1/1/1900#, #1/1/1900#, "", False)
                    For Each dmansCodice As Integer In elencoMans
                        Dim rdmans As Record_Ditte_Mansioni = Table_DitteMansioni_Get(dmansCodice, False)

                        If (rdmans.mansione <> "") Then
                            prCodice = prCodice + 1
                            ' Kept as the parent code for this role's risk links.
                            Dim mansPrCode As Integer = prCodice

                            recLib.Reset(True)
                            recLib.codice = prCodice
                            recLib.tipo = "M"
                            recLib.descrizione(idLingua - 1) = rdmans.mansione
                            elencoLib.Add(recLib)

                            recLink.Reset(True)
                            recLink.codicePadre = ditPrCode
                            recLink.codiceFiglio = prCodice
                            elencoLink.Add(recLink)

                            ' Risk nodes hang under the role node. Empty risk names get neither a
                            ' code nor a link.
                            For Each rischio As Record_Rischi In rdmans.elencoRischi
                                If (rischio.rischio <> "") Then
                                    prCodice = prCodice + 1

                                    recLib.Reset(True)
                                    recLib.codice = prCodice
                                    recLib.tipo = "R"
                                    recLib.descrizione(idLingua - 1) = rischio.rischio
                                    elencoLib.Add(recLib)

                                    recLink.Reset(True)
                                    recLink.codicePadre = mansPrCode
                                    recLink.codiceFiglio = prCodice
                                    elencoLink.Add(recLink)
                                End If
                            Next
                        End If
                    Next
                End If

                ' Advances once per company code, including skipped companies.
                MainMenu.ProgressBar_Incrementa()
            Next

            Return 1

        Catch ex As Exception
            ExceptionMessage(ex)

            ' On error, both lists are emptied so the caller gets no partial tree.
            elencoLib.Clear()
            elencoLink.Clear()
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Pushes one company role's exam and period slots and its risk list onto every worker
    ''' job-history record linked to it. Each updated record goes through insert-then-deactivate
    ''' inside a single transaction. Returns 0 when nothing is linked or the role is not found, 1 on
    ''' completion, and -1 after rolling back.
    ''' </summary>
    Friend Function AggiornaMansioneLav(codiceDittaMansione As Integer) As Integer
        Dim recDittaMans As Record_Ditte_Mansioni = Nothing
        Dim elencoCodici As New List(Of Integer)
        Dim flagTrans As Boolean = False
        Dim result As Integer

        Try
            elencoCodici = GetElencoCodici("ElencoAnamLav_dittaMansione", codiceDittaMansione, #1/1/1900#, #1/1/1900#, "", False)
            If (elencoCodici.Count = 0) Then Return 0
            recDittaMans = Table_DitteMansioni_Get(codiceDittaMansione, True)
            ' A code of 0 on the loaded role is treated as "not found" and ends the call with 0.
            If recDittaMans.codice = 0 Then Return 0

            For Each Codice As Integer In elencoCodici
                Dim record As Record_Lav_AnamLav

                record = Table_LavAnamLav_Get(Codice, True)
                For ii As Integer = 0 To 11
                    record.esami(ii) = recDittaMans.esami(ii)
                    record.periodi(ii) = recDittaMans.periodi(ii)
                Next
                ' The risk list is taken from the role as it stands. It is not rebuilt with tipo
                ' "L" as in AggiornaProtocolliDaPR.
                record.elencoRischi = recDittaMans.elencoRischi
                record.mod_data = Now.Date
                record.mod_user = actUser.CF

                ' Invalid records are skipped with result 0. The transaction opens at the first
                ' valid one.
                If (record.DatiValidi(True, False)) Then
                    If (flagTrans = False) Then
                        _db.TransBegin(False)
                        flagTrans = True
                    End If
                    result = Table_LavAnamLav_Insert(record, False, True)
                Else
                    result = 0
                End If

                If (result < 0) Then
                    _db.TransRollBack()
                    flagTrans = False
                    Return -1
                End If

                ' Deactivates the source record by its original code only after a positive insert.
                ' A failed deactivation undoes the whole batch.
                If (result > 0) Then
                    If (Ri_Dis_Attiva("L_AnamLav", Codice, "N", False) < 0) Then
                        _db.TransRollBack()
                        flagTrans = False
                        Return -1
                    End If
                End If
            Next

            ' If no record passed validation, no transaction was opened and 1 is still returned.
            If (flagTrans) Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return 1
        Catch ex As Exception
            ExceptionMessage(ex)

            If (flagTrans) Then _db.TransRollBack()

            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Rewrites the stored file path of each attachment so that it keeps its file name but points
    ''' at nuovaCartella. Each changed record is inserted and the old code is marked inactive. All
    ''' of this runs in one transaction opened up front, so an empty list still commits and returns
    ''' 1.
    ''' </summary>
    Friend Function CambiaPathAllegati(ByVal tipo As String, ByVal elencoCodici As List(Of Integer), ByVal nuovaCartella As String) As Integer
        Dim fullFileName As String
        Dim nomeFile As String
        Dim folder As String
        Dim index As Integer
        Dim flagTrans As Boolean = False
        Dim rowCount As Integer = 0

        Try
            _db.TransBegin(False)
            flagTrans = True
            For Each Codice As Integer In elencoCodici
                ' Any tipo other than "D" is handled as worker attachments.
                If tipo = "D" Then
                    Dim record As Record_Ditte_Allegati

                    record = Table_DitteAllegati_Get(Codice, False)
                    fullFileName = record.nomeFile
                    ' Splits at the last backslash. "C:\Old\doc.pdf" gives the name "doc.pdf", and
                    ' a name with no backslash is kept whole.
                    index = fullFileName.LastIndexOf("\")
                    If index < 0 Then
                        folder = ""
                        nomeFile = fullFileName
                    Else
                        folder = fullFileName.Substring(0, index)
                        nomeFile = fullFileName.Substring(index + 1)
                    End If

                    record.nomeFile = nuovaCartella
                    ' The separator is added only when missing. "D:\New" and "D:\New\" both
                    ' produce "D:\New\doc.pdf".
                    If Not nuovaCartella.EndsWith("\") Then
                        record.nomeFile = record.nomeFile + "\"
                    End If
                    record.nomeFile = record.nomeFile + nomeFile

                    record.mod_data = Now.Date
                    record.mod_user = actUser.CF

                    ' A record failing validation yields 0, is skipped without a rollback, and
                    ' keeps its old path.
                    If record.DatiValidi(True) Then
                        rowCount = Table_DitteAllegati_Insert(record, False)
                    Else
                        rowCount = 0
                    End If

                    ' rowCount now carries the deactivation result, so a failure there also
                    ' reaches the rollback below.
                    If (rowCount > 0) Then
                        rowCount = Ri_Dis_Attiva("D_Allegato", Codice, "N", False)
                    End If
                Else
                    Dim record As Record_Lav_Allegati

                    record = Table_LavAllegati_Get(Codice, False)
                    fullFileName = record.nomeFile
                    index = fullFileName.LastIndexOf("\")
                    If index < 0 Then
                        folder = ""
                        nomeFile = fullFileName
                    Else
                        folder = fullFileName.Substring(0, index)
                        nomeFile = fullFileName.Substring(index + 1)
                    End If

                    record.nomeFile = nuovaCartella
                    If Not nuovaCartella.EndsWith("\") Then
                        record.nomeFile = record.nomeFile + "\"
                    End If
                    record.nomeFile = record.nomeFile + nomeFile

                    record.mod_data = Now.Date
                    record.mod_user = actUser.CF

                    If record.DatiValidi(True) Then
                        rowCount = Table_LavAllegati_Insert(record, False)
                    Else
                        rowCount = 0
                    End If

                    ' Same deactivation step for worker attachments.
                    If (rowCount > 0) Then
                        rowCount = Ri_Dis_Attiva("L_Allegato", Codice, "N", False)
                    End If
                End If

                ' Any negative insert or deactivation result undoes every path already rewritten
                ' in this call.
                If (rowCount < 0) Then
                    _db.TransRollBack()
                    flagTrans = False
                    Return -1
                End If
            Next

            ' flagTrans is always set by this point unless a rollback already returned, so a
            ' completed loop always commits.
            If (flagTrans) Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return 1
        Catch ex As Exception
            ' Exceptions undo every path rewritten so far.
            ExceptionMessage(ex)

            If (flagTrans) Then _db.TransRollBack()

            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Sets the Attivo flag on lists of companies and workers as one unit. Companies are processed
    ''' first, then workers. The first failure rolls back both lists and returns -1.
    ''' </summary>
    Friend Function Ri_Dis_Attiva_Elenchi(ByVal newStato As String, _
                                ByVal elencoDitte As List(Of Integer), _
                                ByVal elencoLavoratori As List(Of Integer)) As Integer
        Dim result As Integer
        Dim stato As String
        Dim flagTrans As Boolean = False

        Try
            result = 0
            ' Any value other than "S" becomes "N".
            stato = "N"
            If (newStato = "S") Then stato = "S"

            ' Ri_Dis_Attiva is called with False below so that it joins this transaction instead
            ' of committing on its own.
            _db.TransBegin(False)
            flagTrans = True

            For Each Codice As Integer In elencoDitte
                result = Ri_Dis_Attiva("Ditta", Codice, stato, False)
                If (result < 0) Then
                    _db.TransRollBack()
                    flagTrans = False
                    Return -1
                End If
            Next

            ' A failure here also undoes the company changes already made above.
            For Each Codice As Integer In elencoLavoratori
                result = Ri_Dis_Attiva("Lavoratore", Codice, stato, False)
                If (result < 0) Then
                    _db.TransRollBack()
                    flagTrans = False
                    Return -1
                End If
            Next

            If (flagTrans) Then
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

    ''' <summary>
    ''' Sets Attivo to 'S' or 'N' on one row of the table mapped from tipo. Example: tipo
    ''' "D_Mansione", codice 42, newStato "N" and archive 3 give "UPDATE a_Ditte_Mansioni SET Attivo
    ''' = 'N' WHERE Archivio = 3 AND Codice = 42". With flagTransazioneLoc False it uses the
    ''' caller's transaction and never rolls back, so the caller must roll back on -1.
    ''' </summary>
    Public Function Ri_Dis_Attiva(ByVal tipo As String, _
                                  ByVal codice As Integer, _
                                  ByVal newStato As String, _
                            Optional ByVal flagTransazioneLoc As Boolean = True) As Integer

        Dim result As Integer = 0
        Dim result1 As Integer = 0
        Dim comando As String
        Dim Indice As Integer = 0
        Dim flagTrans As Boolean = False
        Dim obj As Object

        Try
            comando = "UPDATE"
            ' An unknown tipo returns -1 before any transaction or command.
            Select Case tipo
                Case "Archivio"
                    comando &= " a_Archivi"
                Case "Ditta"
                    comando &= " a_Ditte"
                Case "D_Allegato"
                    comando &= " a_Ditte_Allegati"
                Case "D_Gruppo"
                    comando &= " a_Ditte_Gruppi"
                Case "D_Mansione"
                    comando &= " a_Ditte_Mansioni"
                Case "D_Nota"
                    comando &= " a_Ditte_Note"
                Case "D_Sopralluogo"
                    comando &= " a_Ditte_Sopralluoghi"
                Case "Lavoratore"
                    comando &= " a_Lav"
                Case "L_Accertamento"
                    comando &= " a_Lav_AccertRichiesti"
                Case "L_Allegato"
                    comando &= " a_Lav_Allegati"
                Case "L_Anagrafica"
                    comando &= " a_Lav_Anagrafica"
                Case "L_AnamFam"
                    comando &= " a_Lav_AnamFam"
                Case "L_AnamFis"
                    comando &= " a_Lav_AnamFis"
                Case "L_AnamLav"
                    comando &= " a_Lav_AnamLav"
                Case "L_AnamPatRem"
                    comando &= " a_Lav_AnamPatRem"
                Case "L_Diario"
                    comando &= " a_Lav_DiarioAssist"
                Case "L_Esame"
                    comando &= " a_Lav_Esami"
                Case "L_Giudizio"
                    comando &= " a_Lav_Giudizi"
                Case "L_Infortunio"
                    comando &= " a_Lav_Infortuni"
                Case "L_Nota"
                    comando &= " a_Lav_Note"
                Case "L_Vaccinazione"
                    comando &= " a_Lav_Vaccinazioni"
                Case "L_Visita"
                    comando &= " a_Lav_Visite"
                Case Else
                    Return -1
            End Select

            ' Any newStato other than "S" deactivates.
            If (newStato = "S") Then
                comando &= " SET Attivo = 'S'"
            Else
                comando &= " SET Attivo = 'N'"
            End If

            ' a_Archivi rows are matched by Codice alone. Every other table is also scoped to the
            ' current archive _indiceArchivio.
            If tipo = "Archivio" Then
                comando &= " WHERE Codice = " & codice.ToString
            Else
                comando &= " WHERE Archivio = " & _indiceArchivio.ToString
                comando &= " AND Codice = " & codice.ToString
            End If

            ' A local transaction is opened only when requested, and only that local transaction
            ' is rolled back or committed here.
            If flagTransazioneLoc Then
                _db.TransBegin(False)
                flagTrans = True
            End If

            result = _db.EseguiComando(comando)
            If (result < 0) Then
                If (flagTransazioneLoc And flagTrans) Then
                    _db.TransRollBack()
                    flagTrans = False
                End If
                Return -1
            End If

            ' For worker registry rows, the owning worker's code is read back and
            ' AggiornaLavoratore is run on it. A failure there undoes the flag change.
            If tipo = "L_Anagrafica" Then
                comando = "SELECT Lavoratore FROM a_Lav_Anagrafica"
                comando &= " WHERE Archivio = " & _indiceArchivio.ToString
                comando &= " AND Codice = " & codice.ToString
                obj = _db.QueryScalar(comando)
                ' A missing or NULL worker code is passed on as 0.
                If obj Is System.DBNull.Value Or obj Is Nothing Then
                    Indice = 0
                Else
                    Indice = obj
                End If
                result1 = AggiornaLavoratore(Indice, False, True)
                If (result1 < 0) Then
                    If (flagTransazioneLoc And flagTrans) Then
                        _db.TransRollBack()
                        flagTrans = False
                    End If
                    Return -1
                End If
            End If

            ' Same follow-up for worker job-history rows, which is why deactivations from
            ' AggiornaProtocolliDaPR and AggiornaMansioneLav also run AggiornaLavoratore.
            If tipo = "L_AnamLav" Then
                comando = "SELECT Lavoratore FROM a_Lav_AnamLav"
                comando &= " WHERE Archivio = " & _indiceArchivio.ToString
                comando &= " AND Codice = " & codice.ToString
                obj = _db.QueryScalar(comando)
                If obj Is System.DBNull.Value Or obj Is Nothing Then
                    Indice = 0
                Else
                    Indice = obj
                End If
                result1 = AggiornaLavoratore(Indice, False, True)
                If (result1 < 0) Then
                    If (flagTransazioneLoc And flagTrans) Then
                        _db.TransRollBack()
                        flagTrans = False
                    End If
                    Return -1
                End If
            End If

            If (flagTransazioneLoc And flagTrans) Then
                _db.TransCommit()
                flagTrans = False
            End If

            ' Returns whatever EseguiComando reported for the UPDATE, not a fixed 1.
            Return result
        Catch ex As Exception
            ExceptionMessage(ex)

            ' When joined to a caller's transaction, an exception only returns -1. The rollback is
            ' left to the caller.
            If (flagTransazioneLoc And flagTrans) Then _db.TransRollBack()

            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Sets visite_complete to "S" or "N" on each listed company in one transaction. As a Sub it
    ''' returns no status, and an update failure ends the call without any message.
    ''' </summary>
    Friend Sub SetDitteCompletate(ByVal elencoCodici As List(Of Integer), ByVal flagCompletato As Boolean)
        Dim flagTrans As Boolean = False
        Dim result As Integer = -1
        Dim stato As String

        Try
            If flagCompletato Then
                stato = "S"
            Else
                stato = "N"
            End If
            For Each value As Integer In elencoCodici
                Dim record As Record_Ditte

                record = Table_Ditte_Get(value, True)
                ' Codes whose record loads with codice 0 are skipped. The transaction opens at the
                ' first company found.
                If record.codice > 0 Then
                    record.visite_complete = stato
                    record.mod_data = Now.Date
                    record.mod_user = actUser.CF

                    If Not flagTrans Then
                        _db.TransBegin(False)
                        flagTrans = True
                    End If
                    result = Table_Ditte_Update(record, False)
                    ' Unlike the insert-based methods, a zero result also counts as failure here.
                    ' The rollback undoes earlier updates, and Exit For leaves flagTrans False, so
                    ' nothing is committed.
                    If result <= 0 Then
                        _db.TransRollBack()
                        flagTrans = False
                        Exit For
                    End If
                End If
            Next

            If flagTrans Then
                _db.TransCommit()
                flagTrans = False
            End If

            Return
        Catch ex As Exception
            ExceptionMessage(ex)

            ' Exceptions also undo every update made so far.
            If (flagTrans) Then _db.TransRollBack()

            Return
        End Try
    End Sub

End Class
