' Decides whether one worker, identified by codLav, meets a list of search criteria rows. The rows
' are tested across ten sections of that worker's data. Each Record_SelezioneCriteri row carries a
' riga number whose hundreds pick the section and whose remainder picks the check. The rows are
' first copied into a flat array indexed by riga, and each section with at least one non-blank row
' is marked active. Active sections then run in fixed order: each loads its records through
' GetAttributo or GetElencoCodici plus the matching Table_..._Get call, and tests every non-blank
' value against them. By default every active section must pass; with flagOR any single passing
' section is enough. The first section that decides the outcome ends the call, so later sections
' are never read.
Imports GestioneDB
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class DbArchivio


    ''' <summary>
    ''' Returns True when the worker matches. With flagOR False, the first failing active section
    ''' returns False. With flagOR True, the first passing active section returns True. Sections are
    ''' active only when one of their rows has a non-blank value, so an empty criteria list returns
    ''' True in AND mode and False in OR mode. Any exception raised inside is caught and gives
    ''' False. That includes an index outside the arrays and a criterion value that cannot be
    ''' converted.
    ''' </summary>
    Friend Function CheckLavoratoreRispettaCriteri(ByVal codLav As Integer, ByVal elencoSelezioneCriteri As List(Of Record_SelezioneCriteri), Optional ByVal flagOR As Boolean = False) As Boolean
        ' Holds each criterion value at the index equal to its riga, so riga 101 lands in
        ' datiRecupero(101). Valid indexes run 0 to 1100. A riga outside that range raises an
        ' exception, which the Catch below turns into False.
        Dim datiRecupero(1100) As String
        Dim valoreRecupero As String = ""
        ' One slot per section, at index hundreds of riga minus one: 0 for rows 1xx up to 9 for
        ' rows 10xx. An unset slot holds Nothing, which VB string comparison treats as equal to
        ' "", so it reads as an inactive section. "S" means scan all of the section's records; "U"
        ' means test only the one record code returned by GetAttributo.
        Dim tipoRecupero(9) As String
        Dim flagFiltroOK As Boolean

        Try

            ' flagFiltroOK is only the fallback result, used when no section exits early. In AND
            ' mode, reaching the end means every active section passed, so the result is True. In
            ' OR mode it means none passed, so the result is False.
            flagFiltroOK = True

            If flagOR = True Then
                flagFiltroOK = False
            End If

            'Azzera variabili
            For i = 0 To datiRecupero.GetUpperBound(0) - 1
                ' Puts an empty string in each cleared slot, so that the <> "" tests below see a
                ' string. A slot still holding Nothing compares the same way under VB string
                ' rules.
                datiRecupero(i) = ""
            Next

            'Carica elenco valori da PassaParola per memorizzali in array
            For Each r As Record_SelezioneCriteri In elencoSelezioneCriteri
                ' Blank or whitespace-only values are dropped entirely, so such a row neither
                ' stores a value nor activates its section. Stored values are trimmed, so " M " is
                ' later compared as "M".
                If r.valore.Trim <> "" Then
                    ' A repeated riga overwrites the earlier value, so only the last non-blank
                    ' value for a given row is tested.
                    datiRecupero(r.riga) = r.valore.Trim

                    ' j is the section slot. For riga 205: 205 / 100 = 2.05, Int gives 2, minus
                    ' one gives 1. A riga below 100 gives -1, and one of 1100 gives 10; both lie
                    ' outside tipoRecupero(0 To 9), and the resulting exception makes the function
                    ' return False.
                    Dim j As Integer = Int(r.riga / 100) - 1

                    ' The three named rows force their slot to "U" whatever was set before. Any
                    ' other row sets "S" only while the slot is still empty, so a "U" set by an
                    ' earlier row is kept. Only slots 1, 8 and 9 are later tested for "U"; every
                    ' other slot just needs to be non-empty. Rows that no check below reads, such
                    ' as 201, 901 or 1001, still activate their section here.
                    If r.riga = FunzioniLoc.TipoCriterioSel.anamLav_soloLavAttSN Then
                        tipoRecupero(j) = "U"
                    ElseIf r.riga = FunzioniLoc.TipoCriterioSel.visite_soloUltimaSN Then
                        tipoRecupero(j) = "U"
                    ElseIf r.riga = FunzioniLoc.TipoCriterioSel.giudizi_soloUltimoSN Then
                        tipoRecupero(j) = "U"
                    ElseIf tipoRecupero(j) = "" Then
                        tipoRecupero(j) = "S"
                    End If
                End If
            Next

            'Anagrafica Lavoratore -------------------------------------------------------------------------
            If tipoRecupero(0) <> "" Then

                ' Section 0 tests the single record from Table_Lav_Get. Row 101 is compared with
                ' sesso, and rows 102 and 103 form an inclusive from/to range on n_data.
                ' flagSelAnagLav only carries the section outcome into the shared exit test at the
                ' end of the block.
                Dim flagSelAnagLav As Boolean = True
                Dim flagAnagOK As Boolean = True

                Dim recLav As Record_Lav = Table_Lav_Get(codLav, True)
                ' A worker that Table_Lav_Get returns with codice 0 starts the section at False,
                ' before the criteria are read.
                If recLav.codice = 0 Then flagAnagOK = False

                valoreRecupero = datiRecupero(101)
                If valoreRecupero <> "" Then
                    ' Exact, case-sensitive comparison: the stored value must equal sesso
                    ' character for character.
                    flagAnagOK = (valoreRecupero = recLav.sesso)
                End If
                ' Each later check runs only while the flag is still True, so the first failing
                ' row decides and the remaining rows of the section are not read.
                If flagAnagOK = True Then
                    valoreRecupero = datiRecupero(102)
                    If valoreRecupero <> "" Then
                        ' Row 102 is a lower bound: the check passes when the given date is on or
                        ' before n_data. Text that is not a date fails the check instead of being
                        ' ignored, and so does an n_data equal to #1/1/1900#. IsDate and CDate
                        ' parse with the current culture, so "03/04/1980" is read as March or
                        ' April depending on it.
                        If IsDate(valoreRecupero) = True And recLav.n_data <> #1/1/1900# Then
                            flagAnagOK = (CDate(valoreRecupero) <= recLav.n_data)
                        Else
                            flagAnagOK = False
                        End If
                    End If
                End If
                If flagAnagOK = True Then
                    valoreRecupero = datiRecupero(103)
                    If valoreRecupero <> "" Then
                        ' Row 103 is the upper bound. Example: with 102 = 01/01/1980 and 103 =
                        ' 31/12/1989, an n_data of 15/06/1985 passes both checks, while 02/02/1991
                        ' fails here.
                        If IsDate(valoreRecupero) = True And recLav.n_data <> #1/1/1900# Then
                            flagAnagOK = (CDate(valoreRecupero) >= recLav.n_data)
                        Else
                            flagAnagOK = False
                        End If
                    End If
                End If

                flagSelAnagLav = flagAnagOK

                ' This pair of branches closes every section. In OR mode a passing section ends
                ' the call with True; in AND mode a failing section ends it with False. In the two
                ' other combinations control falls through to the next active section, so section
                ' order decides how much data is read.
                If flagOR = True And flagSelAnagLav = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelAnagLav = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            'Anagrafica Lavoratore - Mansione/Attivita -----------------------------------------------------
            If Not tipoRecupero(1) = "" Then

                ' Section 1 needs at least one mansione record that satisfies every non-blank row
                ' from 202 to 212 at once. The rows are never split across different records.
                Dim flagSelAnag2Lav As Boolean = True
                Dim flagAnag2OK As Boolean = True

                Dim arrCodici As New List(Of Integer)
                If tipoRecupero(1) = "U" Then
                    Dim codLavAnamLav As Integer = 0
                    codLavAnamLav = 0
                    ' In "U" mode the list has exactly one entry, even when GetAttributo returns
                    ' 0. The empty-list check below therefore cannot fire, and the record fetched
                    ' for that code is tested as is.
                    codLavAnamLav = GetAttributo("L_maxLav", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                    arrCodici.Add(codLavAnamLav)
                Else
                    ' In "S" mode every code from "ElencoMansioniLavoratore" is a candidate, in
                    ' the order GetElencoCodici returns them.
                    arrCodici = GetElencoCodici("ElencoMansioniLavoratore", codLav, #1/1/1900#, #1/1/1900#, "", False)
                End If

                ' With no records the loop body never runs, so this False is the section result.
                If arrCodici.Count = 0 Then flagAnag2OK = False

                For Each presCod As Integer In arrCodici

                    ' Each candidate code is fetched separately; the section reads one record per
                    ' code until a match is found.
                    Dim recLavAnamLav As Record_Lav_AnamLav = Table_LavAnamLav_Get(presCod, True)

                    ' Each candidate starts as a match, and the guarded checks below stop at its
                    ' first failing row. After the loop the flag is True only if the Exit For was
                    ' taken, because a full pass leaves the last record's failing result.
                    flagAnag2OK = True

                    valoreRecupero = datiRecupero(202)
                    If valoreRecupero <> "" Then
                        ' Row 202 is a numeric company code. Non-numeric text skips this check and
                        ' leaves the record matching.
                        If IsNumeric(valoreRecupero) Then
                            ' CInt rounds fractional text, so "12.7" is compared as 13.
                            flagAnag2OK = (CInt(valoreRecupero) = recLavAnamLav.codDitta)
                            If flagAnag2OK = False Then
                                ' When the system parameter SysContaLavLivelliInf is "S", a record
                                ' whose codDitta differs still passes if it appears in
                                ' ElencoDiscendentiDitta of the requested code. With any other
                                ' setting, only an exact code match counts.
                                If systemDB(DbSistema.ParamType.SysContaLavLivelliInf) = "S" Then
                                    Dim arrDitte As New List(Of Integer)
                                    arrDitte = ElencoDiscendentiDitta(CInt(valoreRecupero))

                                    flagAnag2OK = (arrDitte.Contains(recLavAnamLav.codDitta))
                                End If
                            End If
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(212)
                        If valoreRecupero <> "" Then
                            ' Row 212 is compared, ignoring case, with the text that
                            ' VociLinguaElenco returns for the record's codContratto under
                            ' "Contratto", not with the code itself.
                            flagAnag2OK = (valoreRecupero.ToUpper = systemDB.VociLinguaElenco("Contratto", recLavAnamLav.codContratto).ToUpper)
                        End If
                    End If

                    '2010 DESCR ESTESA ASP
                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(203)
                        If valoreRecupero <> "" Then
                            ' A field holding "@@@@@" makes the check fail instead of being
                            ' compared. The same rule guards many of the text comparisons below.
                            If Not recLavAnamLav.mansione = "@@@@@" Then
                                flagAnag2OK = (valoreRecupero.ToUpper = recLavAnamLav.mansione.ToUpper)
                            Else
                                flagAnag2OK = False
                            End If

                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(204)
                        If valoreRecupero <> "" Then
                            ' Rows 204 and 205 bound inizio inclusively, 204 from below and 205
                            ' from above. They follow the n_data rules: unparsable input or an
                            ' inizio of #1/1/1900# fails.
                            If IsDate(valoreRecupero) = True And recLavAnamLav.inizio <> #1/1/1900# Then
                                flagAnag2OK = (CDate(valoreRecupero) <= recLavAnamLav.inizio)
                            Else
                                flagAnag2OK = False
                            End If
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(205)
                        If valoreRecupero <> "" Then
                            If IsDate(valoreRecupero) = True And recLavAnamLav.inizio <> #1/1/1900# Then
                                flagAnag2OK = CDate(valoreRecupero) >= recLavAnamLav.inizio
                            Else
                                flagAnag2OK = False
                            End If
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(206)
                        If valoreRecupero <> "" Then
                            ' Rows 206 to 209 are four independent risk names. Each passes if any
                            ' entry in elencoRischi has that name, ignoring case, and different
                            ' rows may be met by different entries. An empty elencoRischi fails
                            ' whichever of these rows is set.
                            Dim flagCkRischioP As Boolean = False
                            For Each rischioP As Record_Rischi In recLavAnamLav.elencoRischi
                                flagCkRischioP = (valoreRecupero.ToUpper = rischioP.rischio.ToUpper)
                                If flagCkRischioP = True Then Exit For
                            Next
                            ' The loop result replaces the flag outright, which is safe only
                            ' because this block runs while the flag is still True.
                            flagAnag2OK = flagCkRischioP
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(207)
                        If valoreRecupero <> "" Then
                            Dim flagCkRischioS As Boolean = False
                            For Each rischioS As Record_Rischi In recLavAnamLav.elencoRischi
                                flagCkRischioS = (valoreRecupero.ToUpper = rischioS.rischio.ToUpper)
                                If flagCkRischioS = True Then Exit For
                            Next
                            flagAnag2OK = flagCkRischioS
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(208)
                        If valoreRecupero <> "" Then
                            Dim flagCkRischioT As Boolean = False
                            For Each rischioT As Record_Rischi In recLavAnamLav.elencoRischi
                                flagCkRischioT = (valoreRecupero.ToUpper = rischioT.rischio.ToUpper)
                                If flagCkRischioT = True Then Exit For
                            Next
                            flagAnag2OK = flagCkRischioT
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(209)
                        If valoreRecupero <> "" Then
                            Dim flagCkRischioX As Boolean = False
                            For Each rischioX As Record_Rischi In recLavAnamLav.elencoRischi
                                flagCkRischioX = (valoreRecupero.ToUpper = rischioX.rischio.ToUpper)
                                If flagCkRischioX = True Then Exit For
                            Next
                            flagAnag2OK = flagCkRischioX
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(210)
                        If valoreRecupero <> "" Then
                            ' For rows 210 and 211 the stored value itself is never compared. Any
                            ' non-blank value requires at least one risk with isCancerogeno equal
                            ' to "S", or, for row 211, with isChimico equal to "S".
                            Dim flagCkCancero As Boolean = False
                            For Each cancero As Record_Rischi In recLavAnamLav.elencoRischi
                                flagCkCancero = (cancero.isCancerogeno = "S")
                                If flagCkCancero = True Then Exit For
                            Next
                            flagAnag2OK = flagCkCancero
                        End If
                    End If

                    If flagAnag2OK = True Then
                        valoreRecupero = datiRecupero(211)
                        If valoreRecupero <> "" Then
                            Dim flagCkChimico As Boolean = False
                            For Each chimico As Record_Rischi In recLavAnamLav.elencoRischi
                                flagCkChimico = (chimico.isChimico = "S")
                                If flagCkChimico = True Then Exit For
                            Next
                            flagAnag2OK = flagCkChimico
                        End If
                    End If

                    ' Stops at the first record that passed every check. This is what lets the
                    ' flag after the loop mean that some record matched.
                    If flagAnag2OK = True Then Exit For

                Next

                flagSelAnag2Lav = flagAnag2OK

                If flagOR = True And flagSelAnag2Lav = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelAnag2Lav = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            'Anagrafica Fisiologica ------------------------------------------------------------------------
            If Not tipoRecupero(2) = "" Then

                ' Section 2 tests only the record whose code GetAttributo returns for
                ' "L_maxAnamFis". Rows 301 to 308 are combined with AND on that one record.
                Dim flagSelAnag3 As Boolean = True
                Dim flagAnag3OK As Boolean = True

                Dim recLavAnamFis As New Record_Lav_AnamFis
                Dim codLavAnamFis As Integer = 0
                codLavAnamFis = GetAttributo("L_maxAnamFis", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                recLavAnamFis = Table_LavAnamFis_Get(codLavAnamFis, True)

                ' A record returned with codice 0 starts the section at False.
                If recLavAnamFis.codice = 0 Then flagAnag3OK = False

                valoreRecupero = datiRecupero(301)
                If valoreRecupero <> "" Then
                    If Not recLavAnamFis.scolarita = "@@@@@" Then
                        ' Row 301 compares scolarita ignoring case.
                        flagAnag3OK = (valoreRecupero.ToUpper = recLavAnamFis.scolarita.ToUpper)
                    Else
                        flagAnag3OK = False
                    End If
                End If

                If flagAnag3OK = True Then
                    valoreRecupero = datiRecupero(302)
                    If valoreRecupero <> "" Then
                        ' Unlike most checks, an empty servMilit skips row 302 and leaves the flag
                        ' unchanged. When servMilit is present, it must equal the value exactly.
                        If Not recLavAnamFis.servMilit = "" Then
                            flagAnag3OK = (valoreRecupero = recLavAnamFis.servMilit)
                        End If
                    End If
                End If

                If flagAnag3OK = True Then
                    valoreRecupero = datiRecupero(303)
                    If valoreRecupero <> "" Then
                        ' Rows 303 and 304 form an inclusive range on menarca, 303 as minimum and
                        ' 304 as maximum. A field of -99 or non-numeric input fails. CInt rounds
                        ' halves to even, so "12.5" is compared as 12 and "13.5" as 14.
                        If IsNumeric(valoreRecupero) And recLavAnamFis.menarca <> -99 Then
                            flagAnag3OK = (CInt(valoreRecupero) <= recLavAnamFis.menarca)
                        Else
                            flagAnag3OK = False
                        End If
                    End If
                End If

                If flagAnag3OK = True Then
                    valoreRecupero = datiRecupero(304)
                    If valoreRecupero <> "" Then
                        If IsNumeric(valoreRecupero) And recLavAnamFis.menarca <> -99 Then
                            flagAnag3OK = (CInt(valoreRecupero) >= recLavAnamFis.menarca)
                        Else
                            flagAnag3OK = False
                        End If
                    End If
                End If

                If flagAnag3OK = True Then
                    valoreRecupero = datiRecupero(305)
                    If valoreRecupero <> "" Then
                        If Not recLavAnamFis.ciclo = "@@@@@" Then
                            ' Rows 305 and 306 must equal ciclo and dismenorrea exactly, case
                            ' included. Only ciclo has the "@@@@@" guard.
                            flagAnag3OK = (valoreRecupero = recLavAnamFis.ciclo)
                        Else
                            flagAnag3OK = False
                        End If

                    End If
                End If

                If flagAnag3OK = True Then
                    valoreRecupero = datiRecupero(306)
                    If valoreRecupero <> "" Then
                        flagAnag3OK = (valoreRecupero = recLavAnamFis.dismenorrea)
                    End If
                End If

                If flagAnag3OK = True Then
                    valoreRecupero = datiRecupero(307)
                    If valoreRecupero <> "" Then
                        ' Rows 307 and 308 bound menop_anni the same way. For example, 307 = "45"
                        ' and 308 = "55" accept 50 and reject 58 at row 308.
                        If IsNumeric(valoreRecupero) And recLavAnamFis.menop_anni <> -99 Then
                            flagAnag3OK = (CInt(valoreRecupero) <= recLavAnamFis.menop_anni)
                        Else
                            flagAnag3OK = False
                        End If
                    End If
                End If

                If flagAnag3OK = True Then
                    valoreRecupero = datiRecupero(308)
                    If valoreRecupero <> "" Then
                        If IsNumeric(valoreRecupero) And recLavAnamFis.menop_anni <> -99 Then
                            flagAnag3OK = (CInt(valoreRecupero) >= recLavAnamFis.menop_anni)
                        Else
                            flagAnag3OK = False
                        End If
                    End If
                End If

                ' From here on the exit test is the same as in section 0; only the flag name
                ' differs.
                flagSelAnag3 = flagAnag3OK

                If flagOR = True And flagSelAnag3 = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelAnag3 = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            'Anamnesi Patologica Remota ---------------------------------------------------------------------------------
            If Not tipoRecupero(3) = "" Then

                ' Section 3 evaluates five independent pathology slots: rows 401-404, 405-408,
                ' 409-412, 413-416 and 417-420. Each slot gets its own pass over every
                ' remote-pathology record, so two slots may be met by different records. A slot's
                ' OK flag ends True when some record satisfies all its rows, or when the slot has
                ' no rows, since the first record then passes untested.
                Dim flagSelAnagPatRem As Boolean = True
                ' Index k of both arrays belongs to slot k. OK records whether the slot matched.
                ' SearchOK records whether the slot had any non-blank row; it is False by default
                ' and stays False when the record list is empty.
                Dim flagAnagPatRemOK(4) As Boolean
                Dim flagAnagPatRemSearchOK(4) As Boolean

                Dim arrCodici As New List(Of Integer)
                ' The same code list drives all five loops, and each loop calls
                ' Table_LavAnamPatRem_Get again for every code it visits.
                arrCodici = GetElencoCodici("ElencoAnamPatRemLavoratore", codLav, #1/1/1900#, #1/1/1900#, "", False)
                ' With no records none of the five loops run, so every slot is forced False. The
                ' section then fails in AND mode, and in OR mode no slot can contribute.
                If arrCodici.Count = 0 Then
                    flagAnagPatRemOK(0) = False
                    flagAnagPatRemOK(1) = False
                    flagAnagPatRemOK(2) = False
                    flagAnagPatRemOK(3) = False
                    flagAnagPatRemOK(4) = False
                End If

                For Each presCod As Integer In arrCodici

                    Dim recAnamPatRem As Record_Lav_AnamPatRem = Table_LavAnamPatRem_Get(presCod, True)

                    'Patologia 1
                    flagAnagPatRemOK(0) = True
                    ' SearchOK is reset for each record and set True by the first non-blank row
                    ' the slot reaches. That first row is always reached, because OK is still True
                    ' at that point. After the loop, SearchOK is therefore True exactly when the
                    ' slot had criteria.
                    flagAnagPatRemSearchOK(0) = False

                    valoreRecupero = datiRecupero(401)
                    If valoreRecupero <> "" Then
                        flagAnagPatRemSearchOK(0) = True
                        If Not recAnamPatRem.patologia = "@@@@@" Then
                            ' Within a slot, patologia is compared ignoring case, failing on
                            ' "@@@@@". The next two rows give an inclusive range on etaInizio,
                            ' with -99 failing, and the last row must equal inAtto exactly.
                            flagAnagPatRemOK(0) = (valoreRecupero.ToUpper = recAnamPatRem.patologia.ToUpper)
                        Else
                            flagAnagPatRemOK(0) = False
                        End If
                    End If

                    If flagAnagPatRemOK(0) = True Then
                        valoreRecupero = datiRecupero(402)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(0) = True
                            ' Example for slot 1: with 402 = "20" and 403 = "40", a record with
                            ' etaInizio 35 passes both rows, while 45 fails at row 403.
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(0) = (CInt(valoreRecupero) <= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(0) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(0) = True Then
                        valoreRecupero = datiRecupero(403)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(0) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(0) = (CInt(valoreRecupero) >= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(0) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(0) = True Then
                        valoreRecupero = datiRecupero(404)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(0) = True
                            flagAnagPatRemOK(0) = (valoreRecupero = recAnamPatRem.inAtto)
                        End If
                    End If

                    ' Stops at the first record that matches slot 1. The following four loops
                    ' repeat this pattern for slots 2 to 5, on rows 405 onward.
                    If flagAnagPatRemOK(0) = True Then Exit For

                Next

                ' Slot 2 restarts from the first code, whatever record satisfied slot 1.
                For Each presCod As Integer In arrCodici

                    Dim recAnamPatRem As Record_Lav_AnamPatRem = Table_LavAnamPatRem_Get(presCod, True)

                    'Patologia 2
                    flagAnagPatRemOK(1) = True
                    flagAnagPatRemSearchOK(1) = False

                    If flagAnagPatRemOK(1) = True Then
                        valoreRecupero = datiRecupero(405)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(1) = True
                            If Not recAnamPatRem.patologia = "@@@@@" Then
                                flagAnagPatRemOK(1) = (valoreRecupero.ToUpper = recAnamPatRem.patologia.ToUpper)
                            Else
                                flagAnagPatRemOK(1) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(1) = True Then
                        valoreRecupero = datiRecupero(406)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(1) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(1) = (CInt(valoreRecupero) <= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(1) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(1) = True Then
                        valoreRecupero = datiRecupero(407)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(1) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(1) = (CInt(valoreRecupero) >= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(1) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(1) = True Then
                        valoreRecupero = datiRecupero(408)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(1) = True
                            flagAnagPatRemOK(1) = (valoreRecupero = recAnamPatRem.inAtto)
                        End If
                    End If

                    If flagAnagPatRemOK(1) = True Then Exit For

                Next

                For Each presCod As Integer In arrCodici

                    Dim recAnamPatRem As Record_Lav_AnamPatRem = Table_LavAnamPatRem_Get(presCod, True)

                    'Patologia 3
                    flagAnagPatRemOK(2) = True
                    flagAnagPatRemSearchOK(2) = False

                    If flagAnagPatRemOK(2) = True Then
                        valoreRecupero = datiRecupero(409)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(2) = True
                            If Not recAnamPatRem.patologia = "@@@@@" Then
                                flagAnagPatRemOK(2) = (valoreRecupero.ToUpper = recAnamPatRem.patologia.ToUpper)
                            Else
                                flagAnagPatRemOK(2) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(2) = True Then
                        valoreRecupero = datiRecupero(410)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(2) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(2) = (CInt(valoreRecupero) <= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(2) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(2) = True Then
                        valoreRecupero = datiRecupero(411)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(2) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(2) = (CInt(valoreRecupero) >= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(2) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(2) = True Then
                        valoreRecupero = datiRecupero(412)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(2) = True
                            flagAnagPatRemOK(2) = (valoreRecupero = recAnamPatRem.inAtto)
                        End If
                    End If

                    If flagAnagPatRemOK(2) = True Then Exit For

                Next

                For Each presCod As Integer In arrCodici

                    Dim recAnamPatRem As Record_Lav_AnamPatRem = Table_LavAnamPatRem_Get(presCod, True)

                    'Patologia 4
                    flagAnagPatRemOK(3) = True
                    flagAnagPatRemSearchOK(3) = False

                    If flagAnagPatRemOK(3) = True Then
                        valoreRecupero = datiRecupero(413)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(3) = True
                            If Not recAnamPatRem.patologia = "@@@@@" Then
                                flagAnagPatRemOK(3) = (valoreRecupero.ToUpper = recAnamPatRem.patologia.ToUpper)
                            Else
                                flagAnagPatRemOK(3) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(3) = True Then
                        valoreRecupero = datiRecupero(414)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(3) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(3) = (CInt(valoreRecupero) <= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(3) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(3) = True Then
                        valoreRecupero = datiRecupero(415)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(3) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(3) = (CInt(valoreRecupero) >= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(3) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(3) = True Then
                        valoreRecupero = datiRecupero(416)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(3) = True
                            flagAnagPatRemOK(3) = (valoreRecupero = recAnamPatRem.inAtto)
                        End If
                    End If

                    If flagAnagPatRemOK(3) = True Then Exit For

                Next

                For Each presCod As Integer In arrCodici

                    Dim recAnamPatRem As Record_Lav_AnamPatRem = Table_LavAnamPatRem_Get(presCod, True)

                    'Patologia 5
                    flagAnagPatRemOK(4) = True
                    flagAnagPatRemSearchOK(4) = False

                    If flagAnagPatRemOK(4) = True Then
                        valoreRecupero = datiRecupero(417)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(4) = True
                            If Not recAnamPatRem.patologia = "@@@@@" Then
                                flagAnagPatRemOK(4) = (valoreRecupero.ToUpper = recAnamPatRem.patologia.ToUpper)
                            Else
                                flagAnagPatRemOK(4) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(4) = True Then
                        valoreRecupero = datiRecupero(418)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(4) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(4) = (CInt(valoreRecupero) <= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(4) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(4) = True Then
                        valoreRecupero = datiRecupero(419)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(4) = True
                            If IsNumeric(valoreRecupero) And recAnamPatRem.etaInizio <> -99 Then
                                flagAnagPatRemOK(4) = (CInt(valoreRecupero) >= recAnamPatRem.etaInizio)
                            Else
                                flagAnagPatRemOK(4) = False
                            End If
                        End If
                    End If

                    If flagAnagPatRemOK(4) = True Then
                        valoreRecupero = datiRecupero(420)
                        If valoreRecupero <> "" Then
                            flagAnagPatRemSearchOK(4) = True
                            flagAnagPatRemOK(4) = (valoreRecupero = recAnamPatRem.inAtto)
                        End If
                    End If

                    If flagAnagPatRemOK(4) = True Then Exit For

                Next

                ' OR mode counts a slot only if it had criteria and matched, so a blank slot whose
                ' OK stayed True cannot make the section pass. For example, slot 1 matching "ASMA"
                ' with slots 2 to 5 blank gives True. AND mode needs all five OK flags; blank
                ' slots are already True whenever the record list is non-empty.
                If flagOR = True Then
                    flagSelAnagPatRem = ((flagAnagPatRemOK(0) And flagAnagPatRemSearchOK(0)) Or (flagAnagPatRemOK(1) And flagAnagPatRemSearchOK(1)) Or (flagAnagPatRemOK(2) And flagAnagPatRemSearchOK(2)) _
                        Or (flagAnagPatRemOK(3) And flagAnagPatRemSearchOK(3)) Or (flagAnagPatRemOK(4) And flagAnagPatRemSearchOK(4)))
                Else
                    flagSelAnagPatRem = (flagAnagPatRemOK(0) And flagAnagPatRemOK(1) And flagAnagPatRemOK(2) And flagAnagPatRemOK(3) And flagAnagPatRemOK(4))
                End If

                ' In OR mode this section can return True through any one slot, and in AND mode
                ' one failed slot is enough to return False.
                If flagOR = True And flagSelAnagPatRem = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelAnagPatRem = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            'Anamnesi Patologica Familiare ------------------------------------------------------------------------
            If Not tipoRecupero(4) = "" Then

                ' Section 4 tests only the record GetAttributo returns for "L_maxAnamFam". Rows
                ' 501 to 505 are combined with AND, and codice 0 starts the flag at False.
                Dim flagSelAnagFam As Boolean = True
                Dim flagAnagFamOK As Boolean = True

                Dim recLavAnamFam As New Record_Lav_AnamFam
                Dim codLavAnamFam As Integer = 0
                codLavAnamFam = GetAttributo("L_maxAnamFam", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                recLavAnamFam = Table_LavAnamFam_Get(codLavAnamFam, True)

                If recLavAnamFam.codice = 0 Then flagAnagFamOK = False

                valoreRecupero = datiRecupero(501)
                If valoreRecupero <> "" Then
                    ' Row 501 must equal eredopatie exactly, case included.
                    flagAnagFamOK = (valoreRecupero = recLavAnamFam.eredopatie)
                End If

                If flagAnagFamOK = True Then
                    valoreRecupero = datiRecupero(502)
                    If valoreRecupero <> "" Then
                        ' Row 502 passes if padre_patologia1 or padre_patologia2 equals it,
                        ' ignoring case. Row 504 does the same with madre_patologia1 and
                        ' madre_patologia2.
                        flagAnagFamOK = (valoreRecupero.ToUpper = recLavAnamFam.padre_patologia1.ToUpper Or valoreRecupero.ToUpper = recLavAnamFam.padre_patologia2.ToUpper)
                    End If
                End If

                If flagAnagFamOK = True Then
                    valoreRecupero = datiRecupero(503)
                    If valoreRecupero <> "" Then
                        ' Rows 503 and 505 compare padre_causaDecesso and madre_causaDecesso
                        ' ignoring case, and fail on "@@@@@".
                        If Not recLavAnamFam.padre_causaDecesso = "@@@@@" Then
                            flagAnagFamOK = (valoreRecupero.ToUpper = recLavAnamFam.padre_causaDecesso.ToUpper)
                        Else
                            flagAnagFamOK = False
                        End If
                    End If
                End If

                If flagAnagFamOK = True Then
                    valoreRecupero = datiRecupero(504)
                    If valoreRecupero <> "" Then
                        flagAnagFamOK = (valoreRecupero.ToUpper = recLavAnamFam.madre_patologia1.ToUpper Or valoreRecupero.ToUpper = recLavAnamFam.madre_patologia2.ToUpper)
                    End If
                End If

                If flagAnagFamOK = True Then
                    valoreRecupero = datiRecupero(505)
                    If valoreRecupero <> "" Then
                        If Not recLavAnamFam.madre_causaDecesso = "@@@@@" Then
                            flagAnagFamOK = (valoreRecupero.ToUpper = recLavAnamFam.madre_causaDecesso.ToUpper)
                        Else
                            flagAnagFamOK = False
                        End If
                    End If
                End If

                flagSelAnagFam = flagAnagFamOK

                If flagOR = True And flagSelAnagFam = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelAnagFam = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            'Lavoratore Infortuni -------------------------------------------------------------------------
            If Not tipoRecupero(5) = "" Then

                ' Section 5 needs one record from "ElencoInfortuniLavoratore" that meets every
                ' non-blank row from 601 to 606. An empty list fails the section.
                Dim flagSelInfortuni As Boolean = True
                Dim flagInfortuniOK As Boolean = True

                Dim arrCodici As New List(Of Integer)
                arrCodici = GetElencoCodici("ElencoInfortuniLavoratore", codLav, #1/1/1900#, #1/1/1900#, "", False)
                If arrCodici.Count = 0 Then flagInfortuniOK = False

                For Each presCod As Integer In arrCodici

                    Dim recLavInfortuni As Record_Lav_Infortuni = Table_LavInfortuni_Get(presCod, True)

                    ' Each record is judged on its own, so tipo from one record and data from
                    ' another cannot combine into a match.
                    flagInfortuniOK = True

                    valoreRecupero = datiRecupero(601)
                    If valoreRecupero <> "" Then
                        If Not recLavInfortuni.tipo = "@@@@@" Then
                            flagInfortuniOK = (valoreRecupero.ToUpper = recLavInfortuni.tipo.ToUpper)
                        Else
                            flagInfortuniOK = False
                        End If
                    End If

                    If flagInfortuniOK = True Then
                        valoreRecupero = datiRecupero(602)
                        If valoreRecupero <> "" Then
                            ' Row 602 passes if tipoDanno1 or tipoDanno2 equals it, ignoring case.
                            flagInfortuniOK = (valoreRecupero.ToUpper = recLavInfortuni.tipoDanno1.ToUpper Or valoreRecupero.ToUpper = recLavInfortuni.tipoDanno2.ToUpper)
                        End If
                    End If

                    If flagInfortuniOK = True Then
                        valoreRecupero = datiRecupero(603)
                        If valoreRecupero <> "" Then
                            ' Rows 603 and 604 form an inclusive range on data. Unparsable input
                            ' or a data of #1/1/1900# fails.
                            If IsDate(valoreRecupero) = True And recLavInfortuni.data <> #1/1/1900# Then
                                flagInfortuniOK = (CDate(valoreRecupero) <= recLavInfortuni.data)
                            Else
                                flagInfortuniOK = False
                            End If
                        End If
                    End If

                    If flagInfortuniOK = True Then
                        valoreRecupero = datiRecupero(604)
                        If valoreRecupero <> "" Then
                            If IsDate(valoreRecupero) = True And recLavInfortuni.data <> #1/1/1900# Then
                                flagInfortuniOK = (CDate(valoreRecupero) >= recLavInfortuni.data)
                            Else
                                flagInfortuniOK = False
                            End If
                        End If
                    End If

                    If flagInfortuniOK = True Then
                        valoreRecupero = datiRecupero(605)
                        If valoreRecupero <> "" Then
                            ' Row 605 must equal domanda exactly, case included, unless domanda is
                            ' "@@@@@", which fails.
                            If Not recLavInfortuni.domanda = "@@@@@" Then
                                flagInfortuniOK = (valoreRecupero = recLavInfortuni.domanda)
                            Else
                                flagInfortuniOK = False
                            End If
                        End If
                    End If

                    If flagInfortuniOK = True Then
                        valoreRecupero = datiRecupero(606)
                        If valoreRecupero <> "" Then
                            ' Row 606 is a minimum only: "30" accepts a gradoInvalidita of 30 or
                            ' more and rejects 25. No row sets an upper bound.
                            If IsNumeric(valoreRecupero) And recLavInfortuni.gradoInvalidita <> -99 Then
                                flagInfortuniOK = (CInt(valoreRecupero) <= recLavInfortuni.gradoInvalidita)
                            Else
                                flagInfortuniOK = False
                            End If
                        End If
                    End If

                    If flagInfortuniOK = True Then Exit For 'Infortunio trovato secondo i parametri inseriti

                Next

                flagSelInfortuni = flagInfortuniOK

                If flagOR = True And flagSelInfortuni = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelInfortuni = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            'Vaccinazioni ----------------------------------------------------------------------------------
            If Not tipoRecupero(6) = "" Then

                ' Section 6 needs one record from "ElencoVaccinazioniLavoratore" that meets rows
                ' 701 to 704. tipo is compared ignoring case, data(0) must lie in an inclusive
                ' range, and risposta is compared ignoring case.
                Dim flagSelVaccinazioni As Boolean = True
                Dim flagVaccinazioniOK As Boolean = True

                Dim arrCodici As New List(Of Integer)
                arrCodici = GetElencoCodici("ElencoVaccinazioniLavoratore", codLav, #1/1/1900#, #1/1/1900#, "", False)
                If arrCodici.Count = 0 Then flagVaccinazioniOK = False

                For Each presCod As Integer In arrCodici

                    Dim recLavVaccinazioni As Record_Lav_Vaccinazioni = Table_LavVaccinazioni_Get(presCod, True)

                    flagVaccinazioniOK = True

                    valoreRecupero = datiRecupero(701)
                    If valoreRecupero <> "" Then
                        If Not recLavVaccinazioni.tipo = "@@@@@" Then
                            flagVaccinazioniOK = (valoreRecupero.ToUpper = recLavVaccinazioni.tipo.ToUpper)
                        Else
                            flagVaccinazioniOK = False
                        End If
                    End If

                    If flagVaccinazioniOK = True Then
                        valoreRecupero = datiRecupero(702)
                        If valoreRecupero <> "" Then
                            ' Only the first entry of data is tested, so other dates in that array
                            ' cannot satisfy rows 702 and 703. data must have at least one
                            ' element.
                            If IsDate(valoreRecupero) = True And recLavVaccinazioni.data(0) <> #1/1/1900# Then
                                flagVaccinazioniOK = (CDate(valoreRecupero) <= recLavVaccinazioni.data(0))
                            Else
                                flagVaccinazioniOK = False
                            End If
                        End If
                    End If

                    If flagVaccinazioniOK = True Then
                        valoreRecupero = datiRecupero(703)
                        If valoreRecupero <> "" Then
                            If IsDate(valoreRecupero) = True And recLavVaccinazioni.data(0) <> #1/1/1900# Then
                                flagVaccinazioniOK = (CDate(valoreRecupero) >= recLavVaccinazioni.data(0))
                            Else
                                flagVaccinazioniOK = False
                            End If
                        End If
                    End If

                    If flagVaccinazioniOK = True Then
                        valoreRecupero = datiRecupero(704)
                        If valoreRecupero <> "" Then
                            If Not recLavVaccinazioni.risposta = "@@@@@" Then
                                flagVaccinazioniOK = (valoreRecupero.ToUpper = recLavVaccinazioni.risposta.ToUpper)
                            Else
                                flagVaccinazioniOK = False
                            End If
                        End If
                    End If

                    If flagVaccinazioniOK = True Then Exit For 'Vaccinazione trovata secondo i parametri inseriti

                Next

                flagSelVaccinazioni = flagVaccinazioniOK

                If flagOR = True And flagSelVaccinazioni = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelVaccinazioni = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            'Lavoratore Esami --------------------------------------------------------------------------
            If Not tipoRecupero(7) = "" Then

                ' Section 7 works like section 3, but with two exam slots: rows 801-804 and
                ' 805-808. Each slot checks tipo ignoring case, nellaNorma exactly, and an
                ' inclusive range on data.
                Dim flagSelEsami As Boolean = True
                Dim flagEsamiOK(1) As Boolean
                Dim flagEsamiSearchOK(1) As Boolean

                Dim arrCodici As New List(Of Integer)
                arrCodici = GetElencoCodici("ElencoEsamiLavoratore", codLav, #1/1/1900#, #1/1/1900#, "", False)
                ' With no records both OK flags are forced False, and SearchOK keeps its default
                ' False.
                If arrCodici.Count = 0 Then
                    flagEsamiOK(0) = False
                    flagEsamiOK(1) = False
                End If

                For Each presCod As Integer In arrCodici

                    Dim recLavEsami As Record_Lav_Esami = Table_LavEsami_Get(presCod, True)

                    'Esami 1
                    flagEsamiOK(0) = True
                    flagEsamiSearchOK(0) = False

                    valoreRecupero = datiRecupero(801)
                    If valoreRecupero <> "" Then
                        flagEsamiSearchOK(0) = True
                        If Not recLavEsami.tipo = "@@@@@" Then
                            flagEsamiOK(0) = (valoreRecupero.ToUpper = recLavEsami.tipo.ToUpper)
                        Else
                            flagEsamiOK(0) = False
                        End If
                    End If

                    If flagEsamiOK(0) = True Then
                        valoreRecupero = datiRecupero(802)
                        If valoreRecupero <> "" Then
                            flagEsamiSearchOK(0) = True
                            ' nellaNorma is compared case-sensitively, and with no "@@@@@" guard.
                            flagEsamiOK(0) = (valoreRecupero = recLavEsami.nellaNorma)
                        End If
                    End If

                    If flagEsamiOK(0) = True Then
                        valoreRecupero = datiRecupero(803)
                        If valoreRecupero <> "" Then
                            flagEsamiSearchOK(0) = True
                            If IsDate(valoreRecupero) = True And recLavEsami.data <> #1/1/1900# Then
                                flagEsamiOK(0) = (CDate(valoreRecupero) <= recLavEsami.data)
                            Else
                                flagEsamiOK(0) = False
                            End If
                        End If
                    End If

                    If flagEsamiOK(0) = True Then
                        valoreRecupero = datiRecupero(804)
                        If valoreRecupero <> "" Then
                            flagEsamiSearchOK(0) = True
                            If IsDate(valoreRecupero) = True And recLavEsami.data <> #1/1/1900# Then
                                flagEsamiOK(0) = (CDate(valoreRecupero) >= recLavEsami.data)
                            Else
                                flagEsamiOK(0) = False
                            End If
                        End If
                    End If

                    If flagEsamiOK(0) = True Then Exit For 'Esame 1 trovato secondo i parametri inseriti

                Next

                ' Slot 2 scans the whole list again from the first code, independently of slot 1.
                For Each presCod As Integer In arrCodici

                    Dim recLavEsami As Record_Lav_Esami = Table_LavEsami_Get(presCod, True)

                    'Esami 2
                    flagEsamiOK(1) = True
                    flagEsamiSearchOK(1) = False

                    If flagEsamiOK(1) = True Then
                        valoreRecupero = datiRecupero(805)
                        If valoreRecupero <> "" Then
                            flagEsamiSearchOK(1) = True
                            If Not recLavEsami.tipo = "@@@@@" Then
                                flagEsamiOK(1) = (valoreRecupero.ToUpper = recLavEsami.tipo.ToUpper)
                            Else
                                flagEsamiOK(1) = False
                            End If
                        End If
                    End If

                    If flagEsamiOK(1) = True Then
                        valoreRecupero = datiRecupero(806)
                        If valoreRecupero <> "" Then
                            flagEsamiSearchOK(1) = True
                            flagEsamiOK(1) = (valoreRecupero = recLavEsami.nellaNorma)
                        End If
                    End If

                    If flagEsamiOK(1) = True Then
                        valoreRecupero = datiRecupero(807)
                        If valoreRecupero <> "" Then
                            flagEsamiSearchOK(1) = True
                            If IsDate(valoreRecupero) = True And recLavEsami.data <> #1/1/1900# Then
                                flagEsamiOK(1) = (CDate(valoreRecupero) <= recLavEsami.data)
                            Else
                                flagEsamiOK(1) = False
                            End If
                        End If
                    End If

                    If flagEsamiOK(1) = True Then
                        valoreRecupero = datiRecupero(808)
                        If valoreRecupero <> "" Then
                            flagEsamiSearchOK(1) = True
                            If IsDate(valoreRecupero) = True And recLavEsami.data <> #1/1/1900# Then
                                flagEsamiOK(1) = (CDate(valoreRecupero) >= recLavEsami.data)
                            Else
                                flagEsamiOK(1) = False
                            End If
                        End If
                    End If

                    If flagEsamiOK(1) = True Then Exit For 'Esame 2 trovato secondo i parametri inseriti

                Next

                ' Same combination rule as section 3. In OR mode only a slot that had criteria and
                ' matched counts; in AND mode both OK flags must hold.
                If flagOR = True Then
                    flagSelEsami = ((flagEsamiOK(0) And flagEsamiSearchOK(0)) Or (flagEsamiOK(1) And flagEsamiSearchOK(1)))
                Else
                    flagSelEsami = (flagEsamiOK(0) And flagEsamiOK(1))
                End If

                If flagOR = True And flagSelEsami = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelEsami = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If


            'Lavoratore Visite -----------------------------------------------------------------
            If Not tipoRecupero(8) = "" Then

                ' Section 8 tests visit records: all codes from "ElencoVisiteLavoratore", or in
                ' "U" mode only the code from "L_codUltimaVisita". One record must satisfy every
                ' non-blank row from 902 to 948.
                Dim flagSelVisite As Boolean = True
                Dim flagVisiteOK As Boolean = True


                Dim arrCodici As New List(Of Integer)
                If tipoRecupero(8) = "U" Then
                    Dim codLavUltimaVisita As Integer = 0
                    codLavUltimaVisita = 0
                    codLavUltimaVisita = GetAttributo("L_codUltimaVisita", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                    arrCodici.Add(codLavUltimaVisita)
                Else
                    arrCodici = GetElencoCodici("ElencoVisiteLavoratore", codLav, #1/1/1900#, #1/1/1900#, "", False)
                End If

                If arrCodici.Count = 0 Then flagVisiteOK = False

                For Each presCod As Integer In arrCodici

                    Dim recLavVisite As Record_Lav_Visite = Table_LavVisite_Get(presCod, True)

                    ' Reset per visit, as in the other list sections. A visit that fails any row
                    ' is dropped, and the next one is tried from row 902.
                    flagVisiteOK = True

                    valoreRecupero = datiRecupero(902)
                    If valoreRecupero <> "" Then
                        If Not recLavVisite.tipo = "@@@@@" Then
                            ' Row 902 compares tipo ignoring case, failing on "@@@@@".
                            flagVisiteOK = (valoreRecupero.ToUpper = recLavVisite.tipo.ToUpper)
                        Else
                            flagVisiteOK = False
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(903)
                        If valoreRecupero <> "" Then
                            If IsDate(valoreRecupero) = True And recLavVisite.data <> #1/1/1900# Then
                                ' Rows 903 and 904 form an inclusive range on data, with the same
                                ' date rules as the other sections.
                                flagVisiteOK = (CDate(valoreRecupero) <= recLavVisite.data)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(904)
                        If valoreRecupero <> "" Then
                            If IsDate(valoreRecupero) = True And recLavVisite.data <> #1/1/1900# Then
                                flagVisiteOK = (CDate(valoreRecupero) >= recLavVisite.data)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(905)
                        If valoreRecupero <> "" Then
                            ' Row 905 is compared numerically with tipoRischio. Non-numeric input
                            ' skips the check instead of failing it; rows 1004 to 1006 in section
                            ' 9 follow the same rule.
                            If IsNumeric(valoreRecupero) Then
                                flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.tipoRischio)
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(906)
                        If valoreRecupero <> "" Then
                            ' Rows 906 to 909 are four separate symptom names. Each passes if it
                            ' equals any of sintomo(0) to sintomo(9), ignoring case. All ten
                            ' entries are read for every check, so sintomo needs at least ten
                            ' non-Nothing elements; otherwise the exception path returns False.
                            flagVisiteOK = (valoreRecupero.ToUpper = recLavVisite.sintomo(0).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(1).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(2).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(3).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(4).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(5).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(6).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(7).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(8).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(9).ToUpper)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(907)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (valoreRecupero.ToUpper = recLavVisite.sintomo(0).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(1).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(2).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(3).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(4).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(5).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(6).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(7).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(8).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(9).ToUpper)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(908)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (valoreRecupero.ToUpper = recLavVisite.sintomo(0).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(1).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(2).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(3).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(4).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(5).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(6).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(7).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(8).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(9).ToUpper)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(909)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (valoreRecupero.ToUpper = recLavVisite.sintomo(0).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(1).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(2).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(3).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(4).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(5).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(6).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(7).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(8).ToUpper Or valoreRecupero.ToUpper = recLavVisite.sintomo(9).ToUpper)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(912)
                        If valoreRecupero <> "" Then
                            ' Rows 912 and 913 bound peso inclusively. With 912 = "60" and 913 =
                            ' "80", a peso of 72 passes and 85 fails at row 913. CInt rounds the
                            ' input, so "79.6" acts as 80.
                            If IsNumeric(valoreRecupero) And recLavVisite.peso <> -99 Then
                                flagVisiteOK = (CInt(valoreRecupero) <= recLavVisite.peso)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(913)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) And recLavVisite.peso <> -99 Then
                                flagVisiteOK = (CInt(valoreRecupero) >= recLavVisite.peso)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(914)
                        If valoreRecupero <> "" Then
                            ' Rows 914 and 915 bound pressMin, and rows 916 and 917 bound
                            ' pressMax, in the same way. Each check fails on -99 or non-numeric
                            ' input.
                            If IsNumeric(valoreRecupero) And recLavVisite.pressMin <> -99 Then
                                flagVisiteOK = (CInt(valoreRecupero) <= recLavVisite.pressMin)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(915)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) And recLavVisite.pressMin <> -99 Then
                                flagVisiteOK = (CInt(valoreRecupero) >= recLavVisite.pressMin)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(916)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) And recLavVisite.pressMax <> -99 Then
                                flagVisiteOK = (CInt(valoreRecupero) <= recLavVisite.pressMax)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(917)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) And recLavVisite.pressMax <> -99 Then
                                flagVisiteOK = (CInt(valoreRecupero) >= recLavVisite.pressMax)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(918)
                        If valoreRecupero <> "" Then
                            ' Rows 918 and 919 must equal insonnia and fumo exactly, case
                            ' included.
                            flagVisiteOK = (valoreRecupero = recLavVisite.insonnia)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(919)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (valoreRecupero = recLavVisite.fumo)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(922)
                        If valoreRecupero <> "" Then
                            ' Row 922 compares conclusioni ignoring case, failing on "@@@@@".
                            If Not recLavVisite.conclusioni = "@@@@@" Then
                                flagVisiteOK = (valoreRecupero.ToUpper = recLavVisite.conclusioni.ToUpper)
                            Else
                                flagVisiteOK = False
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(923)
                        If valoreRecupero <> "" Then
                            ' Rows 923 to 925 are minimums on ri(1), ri(5) and ri(8), compared as
                            ' Double so decimals count: "1.5" accepts 2.0 and rejects 1.2. If
                            ' either side is not numeric the check is skipped and the record keeps
                            ' matching. Both sides are parsed with the current culture's decimal
                            ' separator.
                            If IsNumeric(valoreRecupero) And IsNumeric(recLavVisite.ri(1)) Then
                                flagVisiteOK = (CDbl(valoreRecupero) <= CDbl(recLavVisite.ri(1)))
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(924)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) And IsNumeric(recLavVisite.ri(5)) Then
                                flagVisiteOK = (CDbl(valoreRecupero) <= CDbl(recLavVisite.ri(5)))
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(925)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) And IsNumeric(recLavVisite.ri(8)) Then
                                flagVisiteOK = (CDbl(valoreRecupero) <= CDbl(recLavVisite.ri(8)))
                            End If
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(926)
                        If valoreRecupero <> "" Then
                            ' Rows 926 to 948 map to elencoEsami(0) to elencoEsami(22), with index
                            ' equal to the row minus 926. Each compares stato with the value as an
                            ' integer. There is no IsNumeric guard, so non-numeric text raises an
                            ' exception and the whole function returns False. elencoEsami must
                            ' also hold an entry for the highest row used.
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(0).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(927)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(1).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(928)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(2).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(929)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(3).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(930)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(4).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(931)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(5).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(932)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(6).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(933)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(7).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(934)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(8).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(935)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(9).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(936)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(10).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(937)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(11).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(938)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(12).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(939)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(13).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(940)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(14).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(941)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(15).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(942)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(16).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(943)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(17).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(944)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(18).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(945)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(19).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(946)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(20).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(947)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(21).stato)
                        End If
                    End If

                    If flagVisiteOK = True Then
                        valoreRecupero = datiRecupero(948)
                        If valoreRecupero <> "" Then
                            flagVisiteOK = (CInt(valoreRecupero) = recLavVisite.elencoEsami(22).stato)
                        End If
                    End If

                    ' After the loop, the flag is True only if some visit passed every non-blank
                    ' row.
                    If flagVisiteOK = True Then Exit For 'Visita trovata secondo i parametri inseriti

                Next

                flagSelVisite = flagVisiteOK

                If flagOR = True And flagSelVisite = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelVisite = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If


            'Lavoratore Giudizi -----------------------------------------------------------------
            If Not tipoRecupero(9) = "" Then

                ' Section 9 tests judgement records: all codes from "ElencoGiudiziLavoratore", or
                ' only the code from "L_codUltimoGiudizio" in "U" mode. As with visits, that
                ' single code is added even when it is 0.
                Dim flagSelGiudizi As Boolean = True
                Dim flagGiudiziOK As Boolean = True

                Dim arrCodici As New List(Of Integer)
                If tipoRecupero(9) = "U" Then
                    Dim codLavUltimoGiudizio As Integer = 0
                    codLavUltimoGiudizio = 0
                    codLavUltimoGiudizio = GetAttributo("L_codUltimoGiudizio", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                    arrCodici.Add(codLavUltimoGiudizio)
                Else
                    arrCodici = GetElencoCodici("ElencoGiudiziLavoratore", codLav, #1/1/1900#, #1/1/1900#, "", False)
                End If

                If arrCodici.Count = 0 Then flagGiudiziOK = False

                For Each presCod As Integer In arrCodici

                    Dim recLavGiudizi As Record_Lav_Giudizi = Table_LavGiudizi_Get(presCod, True)

                    flagGiudiziOK = True

                    valoreRecupero = datiRecupero(1002)
                    If valoreRecupero <> "" Then
                        If IsDate(valoreRecupero) = True And recLavGiudizi.data <> #1/1/1900# Then
                            ' Rows 1002 and 1003 form an inclusive range on data, failing on
                            ' unparsable input or a data of #1/1/1900#.
                            flagGiudiziOK = (CDate(valoreRecupero) <= recLavGiudizi.data)
                        Else
                            flagGiudiziOK = False
                        End If
                    End If

                    If flagGiudiziOK = True Then
                        valoreRecupero = datiRecupero(1003)
                        If valoreRecupero <> "" Then
                            If IsDate(valoreRecupero) = True And recLavGiudizi.data <> #1/1/1900# Then
                                flagGiudiziOK = (CDate(valoreRecupero) >= recLavGiudizi.data)
                            Else
                                flagGiudiziOK = False
                            End If
                        End If
                    End If

                    If flagGiudiziOK = True Then
                        valoreRecupero = datiRecupero(1004)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) Then
                                ' Rows 1004, 1005 and 1006 must equal tipoRischio,
                                ' mansTipoGiudizio and riTipoGiudizio after CInt conversion, so
                                ' "2.6" is compared as 3.
                                flagGiudiziOK = (CInt(valoreRecupero) = recLavGiudizi.tipoRischio)
                            End If
                        End If
                    End If

                    If flagGiudiziOK = True Then
                        valoreRecupero = datiRecupero(1005)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) Then
                                flagGiudiziOK = (CInt(valoreRecupero) = recLavGiudizi.mansTipoGiudizio)
                            End If
                        End If
                    End If

                    If flagGiudiziOK = True Then
                        valoreRecupero = datiRecupero(1006)
                        If valoreRecupero <> "" Then
                            If IsNumeric(valoreRecupero) Then
                                flagGiudiziOK = (CInt(valoreRecupero) = recLavGiudizi.riTipoGiudizio)
                            End If
                        End If
                    End If

                    If flagGiudiziOK = True Then
                        valoreRecupero = datiRecupero(1007)
                        If valoreRecupero <> "" Then
                            ' Row 1007 passes when mansPrescrizioni or mansLimitazioni equals it,
                            ' ignoring case. Row 1008 compares riCondizioni ignoring case.
                            flagGiudiziOK = (valoreRecupero.ToUpper = recLavGiudizi.mansPrescrizioni.ToUpper Or valoreRecupero.ToUpper = recLavGiudizi.mansLimitazioni.ToUpper)
                        End If
                    End If

                    If flagGiudiziOK = True Then
                        valoreRecupero = datiRecupero(1008)
                        If valoreRecupero <> "" Then
                            flagGiudiziOK = (valoreRecupero.ToUpper = recLavGiudizi.riCondizioni.ToUpper)
                        End If
                    End If

                    ' Stops at the first judgement that met every row. Without this exit, the flag
                    ' would hold the last record's result.
                    If flagGiudiziOK = True Then Exit For 'Giudizio trovato secondo i parametri inseriti

                Next

                flagSelGiudizi = flagGiudiziOK

                If flagOR = True And flagSelGiudizi = True Then
                    CheckLavoratoreRispettaCriteri = True
                    Exit Function

                ElseIf flagOR = False And flagSelGiudizi = False Then
                    CheckLavoratoreRispettaCriteri = False
                    Exit Function
                End If

            End If

            ' Reached only when no active section returned early, or when no section was active at
            ' all.
            CheckLavoratoreRispettaCriteri = flagFiltroOK

        Catch ex As Exception
            ' Any exception from the reads or conversions is passed to ExceptionMessage. The
            ' worker is then reported as not matching, in both AND and OR mode.
            ExceptionMessage(ex)
            CheckLavoratoreRispettaCriteri = False
        End Try

    End Function


End Class
