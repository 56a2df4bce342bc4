Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports LR

Partial Public Class DbArchivio
#Region "ELIMINA ORFANI"
    ''' <summary>
    ''' Removes or resets rows in the current archive whose parent code no longer exists. The parent
    ''' tables are companies, company tasks, staff groups, workers, worker history, exams, visits
    ''' and print headers. Returns 1 on success and -1 on any failure. With flagTransazioneLoc False
    ''' there is no transaction, so statements already run stay applied when a later one fails.
    ''' </summary>
    Friend Function EliminaOrfani(Optional ByVal flagTransazioneLoc As Boolean = False) As Integer
        ' elenco receives each parent table's codes in turn. elencoTemp receives the list built
        ' from them that feeds the IN clauses. elencoLav keeps the worker codes separately because
        ' the refresh loop at the end still needs them after elenco has been reused by later
        ' phases.
        Dim elenco As New List(Of Integer), elencoTemp As New List(Of Integer), elencoLav As New List(Of Integer)
        ' operElenco holds the current block as an unquoted, comma-separated list in parentheses,
        ' such as "(3,7,12)", or "" when the block is empty.
        Dim operElenco As String = ""
        Dim i As Integer
        ' maxCodice is the highest code of the parent table being processed. Each phase reassigns
        ' it before building any statement, so a value from an earlier phase is never used against
        ' another table.
        Dim maxCodice As Integer = 0
        ' inTransazione is True only while a transaction opened here is still open. The commit and
        ' the Catch block test it, so neither acts on a transaction that has already been rolled
        ' back.
        Dim inTransazione As Boolean = False
        ' sql holds one statement at a time. An empty string means the current step has nothing to
        ' run.
        Dim sql As String = ""
        ' operElencoTabella is filled in step with operElenco, with each code in single quotes,
        ' such as "('3','7','12')".
        Dim operElencoTabella As String = ""
        Dim k As Integer
        ' blocco is the index in elencoTemp where the current block starts. It advances by 20 on
        ' each pass of a Do loop.
        Dim blocco As Integer = 0
        ' indice receives each worker code in turn in the final refresh loop.
        Dim indice As Integer

        ' An exception from the data layer or the helpers goes to the Catch at the end, which
        ' reports it and returns -1.
        Try
            If flagTransazioneLoc Then
                ' Opened only on request. Callers that already manage a transaction pass False,
                ' and then nothing here commits or rolls back.
                _db.TransBegin(True)
                ' This flag is set right after TransBegin. Until a rollback or commit clears it,
                ' it has the same value as flagTransazioneLoc.
                inTransazione = True
            End If

            ' The dates, the empty string and False are the same in every phase. Only the first
            ' argument differs, and each phase then works on the list it gets back.
            elenco = GetElencoCodici("ElencoRec_ditte", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False) 'le ditte sono ordinate per codice asc
            ' An empty result is handled in the Else branch. maxCodice must not be read from an
            ' empty list, because index Count - 1 would be -1.
            If elenco.Count > 0 Then
                ' The sort makes the last element the highest code whatever order GetElencoCodici
                ' returns. maxCodice depends on this.
                elenco.Sort()
                ' For example, codes 1, 2, 4, 5, 9 sorted give maxCodice 9, and any child pointing
                ' at 10 or more matches the range test below.
                maxCodice = elenco(elenco.Count - 1)
                ' The IN clauses use this list, built by InvertiElenco from the sorted codes, not
                ' elenco itself. Elenco is not read again in this phase.
                elencoTemp = FunzioniGen.InvertiElenco(elenco)

            Else
                ' With no parent rows at all, maxCodice is 0. Every child row with a code above 0
                ' is then removed or reset. Rows already at 0 are left alone.
                maxCodice = 0
                ' The list is cleared, not replaced. The Do loop below still runs once, with an
                ' empty block, so the range tests run even when there are no parent rows.
                elencoTemp.Clear()
            End If
            blocco = 0
            'ALLINEAMENTO DITTE
            Do While blocco <= elencoTemp.Count
                ' Both strings are reset for each block, so codes from the previous block never
                ' carry into the next IN list.
                operElenco = ""
                operElencoTabella = ""
                ' k is the offset within the block, and blocco + k indexes elencoTemp. With blocco
                ' 20 and k 4, the code read is elencoTemp(24).
                For k = 0 To 19
                    ' Stops filling the block when the list runs out, so the last block may hold
                    ' fewer than 20 codes.
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    ' The first code of a block is written without a leading comma. Later codes
                    ' are appended after one, so the list never starts or ends with a separator.
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        ' The quoted copy is used against DocKey_ columns of a_StampaTes, which
                        ' are compared as text. The unquoted copy is used for numeric columns.
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        ' Both copies grow together, so they always list the same codes in the
                        ' same order.
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                ' Blocks hold at most 20 codes, which keeps each IN list bounded however many
                ' codes elencoTemp holds.
                blocco = blocco + 20
                ' Parentheses are added only when at least one code was collected. An empty list
                ' leaves operElenco as "", and the IN clauses below are skipped.
                If operElenco <> "" Then
                    ' With codes 3, 7 and 12, this gives "(3,7,12)" and the quoted copy gives
                    ' "('3','7','12')".
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                ' Each block runs ten statements in a fixed order. The case number only selects
                ' which statement is built.
                For i = 1 To 10
                    sql = ""
                    Select Case i
                        Case 1
                            'SCHEDE ALLEGATI
                            sql = "DELETE FROM a_Ditte_Allegati"
                            ' Every statement in this method filters on Archivio, so rows of other
                            ' archives with the same codes are not touched.
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            ' A child is orphaned when its parent code is above the highest
                            ' existing code or appears in elencoTemp. The range part is repeated
                            ' in every block; it is idempotent, so repeats only cost time.
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            ' The OR keeps both tests in one statement: a row matches if its code
                            ' is past the highest existing code or is listed in the current block.
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            ' The closing parenthesis groups the OR with the range test, so the
                            ' Archivio filter applies to both. Without it, the IN part would match
                            ' rows of every archive.
                            sql = sql & ")"
                        Case 2
                            'SCHEDA GRUPPI
                            sql = "DELETE FROM a_Ditte_Gruppi"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 3
                            'SCHEDA MANSIONI
                            sql = "DELETE FROM a_Ditte_Mansioni"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 4
                            'SCHEDA NOTE
                            sql = "DELETE FROM a_Ditte_Note"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 5
                            'SCHEDE SOPRALLUOGHI
                            sql = "DELETE FROM a_Ditte_Sopralluoghi"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 6
                            'A_TARIFFE
                            sql = "DELETE FROM a_Tariffe"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 7
                            'A_Lav_AnamLav
                            sql = "DELETE FROM a_Lav_AnamLav"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 8
                            'A_STAMPETES
                            If operElencoTabella <> "" Then
                                sql = "DELETE FROM a_StampaTes"
                                sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                                ' Only codes listed in the block match. A header whose DocKey_8 is
                                ' above maxCodice is not part of this condition.
                                sql = sql & " AND DocKey_8 IN " & operElencoTabella
                            End If
                        Case 9
                            'DITTA PADRE
                            sql = "UPDATE a_Ditte SET CodPadre = 0"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            ' CodPadre is compared with the same company codes as Ditta elsewhere,
                            ' because a parent is itself a row of a_Ditte.
                            sql = sql & " AND (CodPadre > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR CodPadre IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 10
                            'LAVORO
                            sql = "UPDATE a_Lav SET Ditta = 0"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Ditta > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Ditta IN " & operElenco
                            End If
                            sql = sql & ")"
                    End Select
                    ' Only steps that built a statement reach the database.
                    If sql <> "" Then
                        ' A negative result is treated as failure. Zero affected rows is normal,
                        ' since most blocks find nothing to remove.
                        If _db.EseguiComando(sql) < 0 Then
                            ' The rollback depends on the parameter, not on inTransazione. Both
                            ' are True together at this point, because inTransazione is set right
                            ' after TransBegin.
                            If flagTransazioneLoc Then
                                _db.TransRollBack()
                                ' Cleared so the state matches the rolled-back transaction before
                                ' returning.
                                inTransazione = False
                            End If
                            ' Returns at the first failing statement. Later phases and the worker
                            ' refresh are not run.
                            Return -1
                        End If
                    End If
                Next
            Loop
            'ALLINEAMENTO DITTE MANSIONI RISCHI
            elenco = GetElencoCodici("ElencoRec_ditte_mansioni", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False) 'le ditte_mansioni sono ordinate per codice asc
            ' Same preparation as the company phase, now with company-task codes. maxCodice and
            ' elencoTemp are overwritten here.
            If elenco.Count > 0 Then
                elenco.Sort()
                maxCodice = elenco(elenco.Count - 1)
                elencoTemp = FunzioniGen.InvertiElenco(elenco)
            Else
                maxCodice = 0
                elencoTemp.Clear()
            End If
            blocco = 0
            ' With 25 task codes, the loop runs for blocco 0 and 20 and issues one DELETE per
            ' block: 20 codes, then 5.
            Do While blocco <= elencoTemp.Count
                operElenco = ""
                operElencoTabella = ""
                ' The same block building as in the company phase, with at most 20 codes per
                ' block.
                For k = 0 To 19
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                blocco = blocco + 20
                If operElenco <> "" Then
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                'RISCHI DITTA
                sql = "DELETE FROM a_Rischi"
                sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                ' a_Rischi holds rows of several owner kinds. Tipo 'D' limits this pass to
                ' company-task risks, so worker risks are not matched against task codes.
                sql = sql & " AND Tipo = 'D'"
                ' Codice is compared with the task codes, both by range and by the block's IN
                ' list.
                sql = sql & " AND (Codice > " & maxCodice.ToString
                If operElenco <> "" Then
                    sql = sql & " OR Codice IN " & operElenco
                End If
                sql = sql & ")"
                ' A negative return counts as failure, as in the company phase, and leads to the
                ' same rollback and return.
                If _db.EseguiComando(sql) < 0 Then
                    If flagTransazioneLoc Then
                        _db.TransRollBack()
                        inTransazione = False
                    End If
                    Return -1
                End If
            Loop

            ' Staff-group phase. The group codes drive resets in two worker tables, and no rows
            ' are deleted.
            elenco = GetElencoCodici("ElencoRec_ditte_gruppi", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False) 'le ditte_gruppi sono ordinate per codice asc
            If elenco.Count > 0 Then
                elenco.Sort()
                maxCodice = elenco(elenco.Count - 1)
                elencoTemp = FunzioniGen.InvertiElenco(elenco)
            Else
                maxCodice = 0
                elencoTemp.Clear()
            End If
            blocco = 0
            ' With no groups, Count is 0 and the loop runs once. Both updates then become "Gruppo
            ' > 0", which resets every positive group code in the archive.
            Do While blocco <= elencoTemp.Count
                operElenco = ""
                operElencoTabella = ""
                For k = 0 To 19
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                blocco = blocco + 20
                If operElenco <> "" Then
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                ' Two reset steps per block: work history first, then the worker rows.
                For i = 1 To 2
                    ' Reset on every step so a case that builds nothing leaves "" and is skipped,
                    ' instead of re-running the previous statement.
                    sql = ""
                    Select Case i
                        Case 1
                            'GRUPPO LAVORATORI
                            sql = "UPDATE a_Lav_AnamLav SET Gruppo = 0"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Gruppo > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Gruppo IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 2
                            'GRUPPO LAVORATORI
                            sql = "UPDATE a_Lav SET Gruppo = 0"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Gruppo > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Gruppo IN " & operElenco
                            End If
                            sql = sql & ")"
                    End Select
                    ' Both cases here always build a statement, so the test is always true, in
                    ' keeping with the other loops.
                    If sql <> "" Then
                        If _db.EseguiComando(sql) < 0 Then
                            If flagTransazioneLoc Then
                                _db.TransRollBack()
                                inTransazione = False
                            End If
                            Return -1
                        End If
                    End If
                Next
            Loop

            ' Kept in its own variable, rather than elenco, because it is reused at the end to
            ' refresh every existing worker.
            elencoLav = GetElencoCodici("ElencoRec_lav", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False)
            ' elencoLav is sorted in place, so the final refresh loop visits workers in ascending
            ' code order.
            If elencoLav.Count > 0 Then
                elencoLav.Sort()
                maxCodice = elencoLav(elencoLav.Count - 1)
                ' elencoTemp is built from elencoLav, so the orphan blocks and the refresh list
                ' come from the same read of worker codes.
                elencoTemp = FunzioniGen.InvertiElenco(elencoLav)
            Else
                maxCodice = 0
                elencoTemp.Clear()
            End If
            blocco = 0
            ' Up to 15 statements run per block. With 100 worker codes, blocco takes 0, 20, 40,
            ' 60, 80 and 100, and the last pass has an empty block, so case 15 is skipped there.
            Do While blocco <= elencoTemp.Count
                operElenco = ""
                operElencoTabella = ""
                For k = 0 To 19
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                blocco = blocco + 20
                If operElenco <> "" Then
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                ' Cases 1 to 14 delete rows keyed by Lavoratore from fourteen child tables. Case
                ' 15 removes print headers linked to the worker through DocKey_6.
                For i = 1 To 15
                    sql = ""
                    Select Case i
                        Case 1
                            'RICHIESTE ACCERTAMENTO
                            sql = "DELETE FROM a_Lav_AccertRichiesti"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 2
                            'A_Lav_Allegati
                            sql = "DELETE FROM a_Lav_Allegati"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 3
                            'A_Lav_ANAGRAFICA
                            sql = "DELETE FROM a_Lav_Anagrafica"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 4
                            'A_Lav_ANAMFAM
                            sql = "DELETE FROM a_Lav_AnamFam"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 5
                            'A_Lav_ANAMFIS
                            sql = "DELETE FROM a_Lav_AnamFis"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 6
                            'A_Lav_AnamLav
                            sql = "DELETE FROM a_Lav_AnamLav"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 7
                            'A_Lav_PATREM
                            sql = "DELETE FROM a_Lav_AnamPatRem"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 8
                            'DIARIO ASSISTITI
                            sql = "DELETE FROM a_Lav_DiarioAssist"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 9
                            'ESAMI LAVORATORE
                            sql = "DELETE FROM a_Lav_Esami"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 10
                            'GIUDIZI LAVORATORE
                            sql = "DELETE FROM a_Lav_Giudizi"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 11
                            'INFORTUNI
                            sql = "DELETE FROM a_Lav_Infortuni"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 12
                            'NOTE LAVORATORE
                            sql = "DELETE FROM a_Lav_Note"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 13
                            'VACCINAZIONI LAVORATORE
                            sql = "DELETE FROM a_Lav_Vaccinazioni"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 14
                            'VISITE SANITARIE LAVORATORE
                            sql = "DELETE FROM a_Lav_Visite"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Lavoratore > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Lavoratore IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 15
                            'A_STAMPETES
                            If operElencoTabella <> "" Then
                                sql = "DELETE FROM a_StampaTes"
                                sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                                sql = sql & " AND DocKey_6 IN " & operElencoTabella
                            End If
                    End Select
                    If sql <> "" Then
                        ' Any failure in these fifteen statements stops the method at once, before
                        ' the risk, exam, visit and print phases.
                        If _db.EseguiComando(sql) < 0 Then
                            If flagTransazioneLoc Then
                                _db.TransRollBack()
                                inTransazione = False
                            End If
                            Return -1
                        End If
                    End If
                Next
            Loop

            ' This list is read only after the worker phase, which deletes a_Lav_AnamLav rows by
            ' Lavoratore. The company phase also deletes them by Ditta. If this block ran earlier,
            ' risks of those rows would not count as orphaned in this pass.
            elenco = GetElencoCodici("ElencoRec_lav_anamLav", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False) 'le lav sono ordinate per codice asc
            ' The list is read after all deletions from a_Lav_AnamLav, so maxCodice is the highest
            ' work-history code still present.
            If elenco.Count > 0 Then
                elenco.Sort()
                maxCodice = elenco(elenco.Count - 1)
                elencoTemp = FunzioniGen.InvertiElenco(elenco)
            Else
                maxCodice = 0
                elencoTemp.Clear()
            End If
            blocco = 0
            ' Same blocking as before. Each pass issues one DELETE on a_Rischi.
            Do While blocco <= elencoTemp.Count
                operElenco = ""
                operElencoTabella = ""
                For k = 0 To 19
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                blocco = blocco + 20
                If operElenco <> "" Then
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                'RISCHI LAVORATORI
                sql = "DELETE FROM a_Rischi"
                sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                ' Tipo 'L' limits this pass to worker-history risks, so company-task risks with
                ' the same Codice are untouched.
                sql = sql & " AND Tipo = 'L'"
                ' With maxCodice 50, a risk row with Codice 51 is removed by the range test alone,
                ' whatever the IN list holds.
                sql = sql & " AND (Codice > " & maxCodice.ToString
                If operElenco <> "" Then
                    sql = sql & " OR Codice IN " & operElenco
                End If
                sql = sql & ")"
                ' Failure here rolls back, when a transaction is in use, and returns before the
                ' exam phase.
                If _db.EseguiComando(sql) < 0 Then
                    If flagTransazioneLoc Then
                        _db.TransRollBack()
                        inTransazione = False
                    End If
                    Return -1
                End If
            Loop

            ' This block comes after the worker phase has deleted a_Lav_Esami rows of missing
            ' workers. Detail rows of those exams are caught in the same run only because of this
            ' order.
            elenco = GetElencoCodici("ElencoRec_lav_esami", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False) 'le lav_esami sono ordinate per codice asc
            ' maxCodice is the highest exam code left after the worker phase.
            If elenco.Count > 0 Then
                elenco.Sort()
                maxCodice = elenco(elenco.Count - 1)
                elencoTemp = FunzioniGen.InvertiElenco(elenco)
            Else
                maxCodice = 0
                elencoTemp.Clear()
            End If
            blocco = 0
            ' One DELETE per block. An empty list still runs once with "Esame > 0".
            Do While blocco <= elencoTemp.Count
                operElenco = ""
                operElencoTabella = ""
                For k = 0 To 19
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                blocco = blocco + 20
                If operElenco <> "" Then
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                'ESAMI LAVORATORI dettaglio
                sql = "DELETE FROM a_Lav_Esami_Zoom"
                sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                sql = sql & " AND (Esame > " & maxCodice.ToString
                If operElenco <> "" Then
                    sql = sql & " OR Esame IN " & operElenco
                End If
                sql = sql & ")"
                If _db.EseguiComando(sql) < 0 Then
                    If flagTransazioneLoc Then
                        _db.TransRollBack()
                        inTransazione = False
                    End If
                    Return -1
                End If
            Loop

            ' This block runs after a_Lav_Visite rows of missing workers are deleted, for the same
            ' reason as the exams block above.
            elenco = GetElencoCodici("ElencoRec_lav_visite", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False) 'le lav_visite sono ordinate per codice asc
            ' Same preparation for visit codes, read after the worker deletions.
            If elenco.Count > 0 Then
                elenco.Sort()
                maxCodice = elenco(elenco.Count - 1)
                elencoTemp = FunzioniGen.InvertiElenco(elenco)
            Else
                maxCodice = 0
                elencoTemp.Clear()
            End If
            blocco = 0
            Do While blocco <= elencoTemp.Count
                operElenco = ""
                operElencoTabella = ""
                For k = 0 To 19
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                blocco = blocco + 20
                If operElenco <> "" Then
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                ' Two steps per block: delete the visit's exam rows, then unlink print headers
                ' from missing visits.
                For i = 1 To 2
                    sql = ""
                    Select Case i
                        Case 1
                            'ESAMI LAVORATORI dettaglio
                            sql = "DELETE FROM a_Lav_Visite_Esami"
                            sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                            sql = sql & " AND (Visita > " & maxCodice.ToString
                            If operElenco <> "" Then
                                sql = sql & " OR Visita IN " & operElenco
                            End If
                            sql = sql & ")"
                        Case 2
                            'A_STAMPETES
                            If operElencoTabella <> "" Then
                                ' The print header is kept and only unlinked from the visit. This
                                ' differs from DocKey_8 and DocKey_6, where the whole header row
                                ' is deleted.
                                sql = "UPDATE a_StampaTes SET DocKey_10 = Null"
                                sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                                ' operElenco and operElencoTabella are filled together, so the IN
                                ' condition is always added when this point is reached. There is
                                ' no range test, so headers pointing above maxCodice are not
                                ' matched.
                                If operElenco <> "" Then
                                    sql = sql & " AND DocKey_10 IN " & operElencoTabella
                                End If
                            End If
                    End Select
                    If sql <> "" Then
                        ' A failure in either step stops the method. The print-detail phase and
                        ' the worker refresh do not run.
                        If _db.EseguiComando(sql) < 0 Then
                            If flagTransazioneLoc Then
                                _db.TransRollBack()
                                inTransazione = False
                            End If
                            Return -1
                        End If
                    End If
                Next
            Loop
            'ALLINEAMENTO STAMPE
            elenco = GetElencoCodici("ElencoRec_stampe", 0, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", False)
            ' Print-header phase. The list is read after the DocKey_ deletions above, so details
            ' of headers deleted earlier in this run count as orphaned here.
            If elenco.Count > 0 Then
                elenco.Sort()
                maxCodice = elenco(elenco.Count - 1)
                elencoTemp = FunzioniGen.InvertiElenco(elenco)
            Else
                maxCodice = 0
                elencoTemp.Clear()
            End If
            blocco = 0
            ' Same loop shape. With 60 headers, blocco runs 0, 20, 40 and 60, and the last pass
            ' has an empty block.
            Do While blocco <= elencoTemp.Count
                operElenco = ""
                operElencoTabella = ""
                For k = 0 To 19
                    If elencoTemp.Count <= (blocco + k) Then
                        Exit For
                    End If
                    If k = 0 Then
                        operElenco = elencoTemp(blocco + k).ToString
                        operElencoTabella = "'" & elencoTemp(blocco + k).ToString & "'"
                    Else
                        operElenco = operElenco & "," & elencoTemp(blocco + k).ToString
                        operElencoTabella = operElencoTabella & ",'" & elencoTemp(blocco + k).ToString & "'"
                    End If
                Next
                blocco = blocco + 20
                If operElenco <> "" Then
                    operElenco = "(" & operElenco & ")"
                    operElencoTabella = "(" & operElencoTabella & ")"
                End If
                ' a_StampaDet detail rows link to their header through Testata.
                sql = "DELETE FROM a_StampaDet"
                sql = sql & " WHERE Archivio = " & _indiceArchivio.ToString
                sql = sql & " AND (Testata > " & maxCodice.ToString
                If operElenco <> "" Then
                    sql = sql & " OR Testata IN " & operElenco
                End If
                sql = sql & ")"
                ' Failure handling is the same as in every other phase.
                If _db.EseguiComando(sql) < 0 Then
                    If flagTransazioneLoc Then
                        _db.TransRollBack()
                        inTransazione = False
                    End If
                    Return -1
                End If
            Loop

            ' Runs after all deletions, inside the same transaction, for each worker code that
            ' existed when elencoLav was read. A failure on any worker undoes the whole cleanup
            ' when a transaction is in use.
            For Each indice In elencoLav
                ' AggiornaLavoratore gets each worker code with False and True as its other
                ' arguments. A negative return counts as failure, just like a failing statement.
                If AggiornaLavoratore(indice, False, True) < 0 Then
                    If flagTransazioneLoc Then
                        _db.TransRollBack()
                        inTransazione = False
                    End If
                    Return -1
                End If
            Next

            ' The commit happens once, after every phase and the worker refresh have succeeded.
            If flagTransazioneLoc And inTransazione Then
                _db.TransCommit()
                inTransazione = False
            End If

            ' 1 means every phase and every worker refresh succeeded.
            Return 1
        Catch ex As Exception
            ' The exception is reported and not rethrown. Callers get only -1, the same value as a
            ' failed statement, so the two cases cannot be told apart.
            FunzioniGen.ExceptionMessage(ex)
            ' Rolls back only a transaction this method opened and has not already closed. Without
            ' flagTransazioneLoc, changes made before the exception remain.
            If flagTransazioneLoc And inTransazione Then _db.TransRollBack()
            Return -1
        End Try
    End Function

#End Region


End Class
