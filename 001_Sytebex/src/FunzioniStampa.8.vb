' Builds a report section that counts performed services by category and type and appends them as
' detail rows to the print header's row list. One pass groups the list into visits ("VI"),
' vaccinations ("VA") and supplementary exams ("E"), keeping a total per category and a per-type
' count. A second phase writes a title row, blank separator rows, one summary line per category
' and one row per distinct type. The caller's row counter is passed by reference and advanced once
' per added row, so numbering continues across sections.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Collections.Generic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Module FunzioniStampa

    ''' <summary>
    ''' Returns 1 on success or -1 after ExceptionMessage reports an exception. Rows added before a
    ''' failure stay in actStampa.elencoRighe, and numRiga keeps its advanced value. Rows added = 8
    ''' + number of distinct types in all three categories.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_04(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal elencoPrestazioni As List(Of Record_Prestazione)) As Integer
        ' One detail record is reused for every row: each row calls Reset(True), fills the fields
        ' it needs, then adds the record to elencoRighe.
        Dim actDett As New Record_Stampa_Det

        ' Row 0 holds the type text and row 1 holds its count as a string. Types sit on the second
        ' dimension because ReDim Preserve can only grow the last dimension.
        Dim m_Visite(,) As String
        Dim m_Vacc(,) As String
        Dim m_Inte(,) As String
        ' Number of distinct types stored so far in each array. While a counter is 0 its array is
        ' never read, so it stays unallocated until the first ReDim.
        Dim idxEsamiIntegrativi As Integer = 0, idxVaccinazioni As Integer = 0, idxVisite As Integer = 0
        Dim stringa As String = "", strLine As String = ""
        ' Total records per category, including repeats of the same type; these totals go on the
        ' summary lines.
        Dim nVis As Integer = 0, nVac As Integer = 0, nInt As Integer = 0

        Try
            '******************************************************************************************************************
            '* determino e raggruppo le prestazioni in lista
            '******************************************************************************************************************
            For Each actPrestazione As Record_Prestazione In elencoPrestazioni
                ' Set when the type already has a slot. If it stays False, a new slot is appended
                ' with count "1".
                Dim trovato As Boolean = False

                ' Exact, case-sensitive match on the class code; records of any other class are
                ' ignored and never reach the report.
                Select Case actPrestazione.classePrestazione
                    Case "E"
                        ' --- esami integrativi
                        nInt += 1
                        ' Linear search by exact type text, so each distinct type gets one slot in
                        ' first-seen order. Example: VI "A", VI "B", VI "A" gives nVis = 3 and
                        ' slots A = "2", B = "1".
                        If idxEsamiIntegrativi > 0 Then
                            For i As Integer = 0 To idxEsamiIntegrativi - 1
                                If m_Inte(0, i) = actPrestazione.tipo Then
                                    ' The count is stored as text, so it is parsed, incremented
                                    ' and converted back to a string.
                                    m_Inte(1, i) = (CInt(m_Inte(1, i)) + 1).ToString
                                    trovato = True : Exit For
                                End If
                            Next
                        End If
                        If Not trovato Then
                            idxEsamiIntegrativi += 1
                            ' Grows the array by one column while keeping the existing types and
                            ' counts.
                            ReDim Preserve m_Inte(1, idxEsamiIntegrativi - 1)
                            m_Inte(0, idxEsamiIntegrativi - 1) = actPrestazione.tipo
                            m_Inte(1, idxEsamiIntegrativi - 1) = "1"
                        End If
                    Case "VA"
                        ' --- vaccinazioni
                        nVac += 1
                        If idxVaccinazioni > 0 Then
                            For i As Integer = 0 To idxVaccinazioni - 1
                                If m_Vacc(0, i) = actPrestazione.tipo Then
                                    m_Vacc(1, i) = (CInt(m_Vacc(1, i)) + 1).ToString
                                    trovato = True : Exit For
                                End If
                            Next
                        End If
                        If Not trovato Then
                            idxVaccinazioni += 1
                            ReDim Preserve m_Vacc(1, idxVaccinazioni - 1)
                            m_Vacc(0, idxVaccinazioni - 1) = actPrestazione.tipo
                            m_Vacc(1, idxVaccinazioni - 1) = "1"
                        End If
                    Case "VI"
                        ' --- visite 
                        nVis += 1
                        If idxVisite > 0 Then
                            For i As Integer = 0 To idxVisite - 1
                                If m_Visite(0, i) = actPrestazione.tipo Then
                                    m_Visite(1, i) = (CInt(m_Visite(1, i)) + 1).ToString
                                    trovato = True : Exit For
                                End If
                            Next
                        End If
                        If Not trovato Then
                            idxVisite += 1
                            ReDim Preserve m_Visite(1, idxVisite - 1)
                            m_Visite(0, idxVisite - 1) = actPrestazione.tipo
                            m_Visite(1, idxVisite - 1) = "1"
                        End If
                End Select
            Next

            '******************************************************************************************************************
            ' esportazione stringhe su CR
            '******************************************************************************************************************
            actDett.Reset(True)
            ' Every row in this section shares the caller's group number. Each row takes the next
            ' value of numRiga, pre-incremented, so the first row gets the caller's value + 1.
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            ' The section title goes in slot 29 of ore. Like every text written here, it is cut to
            ' at most 100 characters by Left.
            actDett.ore(29) = Left(systemDB.get_VociLingua(4434, "PRESTAZIONI EFFETTUATE NEL PERIODO CONSIDERATO"), 100)
            actStampa.elencoRighe.Add(actDett)

            '******************************************************************
            ' --- separatore
            '******************************************************************
            actDett.Reset(True)
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            actStampa.elencoRighe.Add(actDett)

            '******************************************************************
            ' --- visite mediche
            '******************************************************************
            actDett.Reset(True)
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            ' The summary line reads e.g. "N. visite mediche 3 di cui:", using the category total.
            ' The per-type rows that follow break that total down.
            stringa = systemDB.get_VociLingua(4512, "N. visite mediche") & " " & nVis & " " & systemDB.get_VociLingua(4587, "di cui") & ":"
            actDett.ore(2) = Left(stringa, 100)
            actStampa.elencoRighe.Add(actDett)
            ' Per-type rows put the type text in slot 4 and its count in slot 20, in first-seen
            ' order. If the category has no records, only the summary line with 0 is written.
            For i As Integer = 0 To idxVisite - 1
                actDett.Reset(True)
                actDett.gruppo = numGruppo
                numRiga += 1 : actDett.riga = numRiga
                actDett.ore(4) = Left(m_Visite(0, i), 100)
                actDett.ore(20) = Left(m_Visite(1, i), 100)
                actStampa.elencoRighe.Add(actDett)
            Next i

            '******************************************************************
            ' --- separatore
            '******************************************************************
            actDett.Reset(True)
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            actStampa.elencoRighe.Add(actDett)

            '******************************************************************
            ' --- vaccinazioni
            '******************************************************************
            actDett.Reset(True)
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            ' Same layout as the visits block: summary in slot 2, then one row per distinct
            ' vaccination type.
            stringa = systemDB.get_VociLingua(4513, "N. vaccinazioni") & " " & nVac & " " & systemDB.get_VociLingua(4587, "di cui") & ":"
            actDett.ore(2) = Left(stringa, 100)
            actStampa.elencoRighe.Add(actDett)
            For i As Integer = 0 To idxVaccinazioni - 1
                actDett.Reset(True)
                actDett.gruppo = numGruppo
                numRiga += 1 : actDett.riga = numRiga
                actDett.ore(4) = Left(m_Vacc(0, i), 100)
                actDett.ore(20) = Left(m_Vacc(1, i), 100)
                actStampa.elencoRighe.Add(actDett)
            Next i

            '******************************************************************
            ' --- separatore
            '******************************************************************
            actDett.Reset(True)
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            actStampa.elencoRighe.Add(actDett)

            '******************************************************************
            ' --- esami integrativi
            '******************************************************************
            actDett.Reset(True)
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            ' Same layout for supplementary exams, which close the section before the final blank
            ' separator.
            stringa = systemDB.get_VociLingua(4514, "N. esami integrativi") & " " & nInt & " " & systemDB.get_VociLingua(4587, "di cui") & ":"
            actDett.ore(2) = Left(stringa, 100)
            actStampa.elencoRighe.Add(actDett)
            For i As Integer = 0 To idxEsamiIntegrativi - 1
                actDett.Reset(True)
                actDett.gruppo = numGruppo
                numRiga += 1 : actDett.riga = numRiga
                actDett.ore(4) = Left(m_Inte(0, i), 100)
                actDett.ore(20) = Left(m_Inte(1, i), 100)
                actStampa.elencoRighe.Add(actDett)
            Next i

            '******************************************************************
            ' --- separatore
            '******************************************************************
            actDett.Reset(True)
            actDett.gruppo = numGruppo
            numRiga += 1 : actDett.riga = numRiga
            ' A trailing blank row separates this section from whatever the caller appends next.
            actStampa.elencoRighe.Add(actDett)


            ' Success code; the caller must read the new row position from numRiga, not from this
            ' value.
            riempiTab_Relazione_cap_04 = 1

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Failure code. numRiga is not rolled back, so it matches the rows actually added.
            riempiTab_Relazione_cap_04 = -1
        End Try
    End Function


End Module
