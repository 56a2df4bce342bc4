' Builds flat lists of Record_Prestazione rows for a set of worker codes: active pathologies,
' family-history pathologies and work-history entries. The three functions follow one pattern.
' They start the main-menu progress bar, then for each worker they advance it and check for
' cancellation, read the identity fields through the L_maxAnagr attribute, and then expand every
' history record of that worker into one or more rows tagged with a class code. The rows are
' collected in one list. On cancellation or on any exception the list is emptied before it is
' returned, so callers always receive either the complete result or nothing.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DMDdl
Imports FunzioniLavoro
Imports GestioneDB
Partial Public Class DbArchivio

#Region "Elabora Dati Lavoratori"

    ''' <summary>
    ''' Ritorna l'elenco patologie attive dei lavoratori
    ''' </summary>
    Friend Function GetElencoPatologie(ByVal elencoLavoratori As List(Of Integer), Optional ByVal flagProgressBar As Boolean = False, Optional ByRef flagAnnulla As Boolean = False) As List(Of Record_Prestazione)
        ' The accumulated rows; this is the only value returned, and it is emptied on cancel or
        ' error.
        Dim listaPrestazioni As New List(Of Record_Prestazione)
        Dim lista As New List(Of Integer)
        ' Company fields are declared outside the worker loop, so they must be reset at the start
        ' of every iteration.
        Dim codDitta As Integer = 0
        Dim DittaReparto As String = ""
        Dim nomeComparto As String = ""
        Dim nomeArea As String = ""
        Dim mansione As String = ""
        Try
            listaPrestazioni.Clear()
            ' The bar is always started with one step per worker plus one; flagProgressBar only
            ' decides whether the Finally block closes it.
            MainMenu.ProgressBar_Attiva(elencoLavoratori.Count + 1, 1, True, systemDB.VociLingua(9999, "Record"), True)
            For Each codiceLav As Integer In elencoLavoratori
                Dim nome As String = ""
                Dim sesso As String = "M"
                Dim temp_data As Date = #1/1/1900#
                ' Reset here so a worker whose L_maxAnagr is not numeric does not inherit the
                ' previous worker's company, department, sector, area and job.
                codDitta = 0
                DittaReparto = ""
                nomeComparto = ""
                nomeArea = ""
                mansione = ""
                ' The bar advances before the cancel check, so the step for the worker being
                ' abandoned is still counted.
                MainMenu.ProgressBar_Incrementa()
                If MainMenu.ProgressBar_ButtonAnnullaClicked Then
                    listaPrestazioni.Clear()
                    ' flagAnnulla is ByRef and is set only on this path; it lets the caller tell a
                    ' user cancel apart from an empty or failed result, since both also return an
                    ' empty list.
                    flagAnnulla = True
                    Return listaPrestazioni
                End If

                ' When the attribute is not numeric, the identity and company lookups are skipped
                ' and the rows keep the defaults: empty name, sex "M", date 1/1/1900 and company
                ' 0.
                Dim maxAnagr As String = GetAttributo("L_maxAnagr", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
                If IsNumeric(maxAnagr) Then
                    Dim codiceAnag As Integer = 0
                    Dim recordAnagrafica As Record_Lav_Anagrafica = Nothing
                    codiceAnag = CInt(maxAnagr)
                    recordAnagrafica = Table_LavAnagrafica_Get(codiceAnag, False)
                    nome = recordAnagrafica.nome
                    sesso = recordAnagrafica.sesso
                    temp_data = recordAnagrafica.n_data

                    ' The current time is passed as the reference date; codDitta, DittaReparto and
                    ' mansione are passed in, and the following sector and area lookups then use
                    ' codDitta.
                    GetDittaMansione_Lav(codiceLav, Now, codDitta, DittaReparto, mansione)
                    nomeComparto = GetAttributo("D_nomeComparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                    nomeArea = GetAttributo("D_nomeArea", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                End If

                ' Each returned code identifies one pathology record of this worker, and each
                ' record produces exactly one row.
                lista = GetElencoCodici("ElencoAnamPatRemLavoratore", codiceLav, #1/1/1900#, #1/1/1900#, "", False)
                For Each codice As Integer In lista
                    Dim recordLavAnamPatRem As Record_Lav_AnamPatRem = Nothing
                    ' A new row variable is declared on each pass, and Reset(True) is called
                    ' before any field is filled.
                    Dim prestazione As Record_Prestazione = Nothing
                    recordLavAnamPatRem = Table_LavAnamPatRem_Get(codice, True)

                    prestazione.Reset(True)
                    prestazione.codDitta = codDitta
                    prestazione.comparto = nomeComparto
                    prestazione.area = nomeArea
                    prestazione.dittaReparto = DittaReparto
                    prestazione.codLav = codiceLav
                    prestazione.nome = nome
                    prestazione.sesso = sesso
                    prestazione.n_data = temp_data
                    prestazione.mansione = mansione

                    ' "P" tags these rows as pathology rows, as opposed to "PF" and "AL" rows
                    ' built by the other functions.
                    prestazione.classePrestazione = "P"
                    prestazione.codicePrestazione = recordLavAnamPatRem.codice
                    ' 1/1/1900 acts as the empty-date marker throughout this code; such a start
                    ' date is turned into Nothing instead of being shown as a real date.
                    If recordLavAnamPatRem.dataInizio <> #1/1/1900# Then
                        prestazione.data = recordLavAnamPatRem.dataInizio
                    Else
                        prestazione.data = Nothing
                    End If
                    prestazione.tipo = recordLavAnamPatRem.patologia
                    ' The record's inAtto flag is carried in the nellaNorma field of the generic
                    ' row.
                    prestazione.nellaNorma = recordLavAnamPatRem.inAtto
                    prestazione.compatibile = recordLavAnamPatRem.compatibile

                    listaPrestazioni.Add(prestazione)
                Next
            Next
            ' Normal completion; the Finally block below still runs.
            Return listaPrestazioni
        Catch ex As Exception
            ' The error is reported to the user, and the partial list is discarded so callers
            ' never see a half-built result.
            ExceptionMessage(ex)
            listaPrestazioni.Clear()
            Return listaPrestazioni
        Finally
            ' This runs on every exit path, including the cancel return inside the loop.
            If flagProgressBar Then
                MainMenu.ProgressBar_Disattiva()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Ritorna l'elenco patologie familiari dei lavoratori
    ''' </summary>
    Friend Function GetElencoPatologieFamiliari(ByVal elencoLavoratori As List(Of Integer), Optional ByVal flagProgressBar As Boolean = False, Optional ByRef flagAnnulla As Boolean = False) As List(Of Record_Prestazione)
        ' The same accumulation and reset rules apply as in GetElencoPatologie.
        Dim listaPrestazioni As New List(Of Record_Prestazione)
        Dim lista As New List(Of Integer)
        Dim codDitta As Integer = 0
        Dim DittaReparto As String = ""
        Dim nomeComparto As String = ""
        Dim nomeArea As String = ""
        Dim mansione As String = ""
        Try
            ' Starting the bar, advancing it, cancelling and reading identity all work as in
            ' GetElencoPatologie.
            listaPrestazioni.Clear()
            MainMenu.ProgressBar_Attiva(elencoLavoratori.Count + 1, 1, True, systemDB.VociLingua(9999, "Record"), True)
            For Each codiceLav As Integer In elencoLavoratori
                Dim nome As String = ""
                Dim sesso As String = "M"
                Dim temp_data As Date = #1/1/1900#
                codDitta = 0
                DittaReparto = ""
                nomeComparto = ""
                nomeArea = ""
                mansione = ""
                MainMenu.ProgressBar_Incrementa()
                If MainMenu.ProgressBar_ButtonAnnullaClicked Then
                    listaPrestazioni.Clear()
                    flagAnnulla = True
                    Return listaPrestazioni
                End If

                Dim maxAnagr As String = GetAttributo("L_maxAnagr", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
                If IsNumeric(maxAnagr) Then
                    Dim codiceAnag As Integer = 0
                    Dim recordAnagrafica As Record_Lav_Anagrafica = Nothing
                    codiceAnag = CInt(maxAnagr)
                    recordAnagrafica = Table_LavAnagrafica_Get(codiceAnag, False)
                    nome = recordAnagrafica.nome
                    sesso = recordAnagrafica.sesso
                    temp_data = recordAnagrafica.n_data

                    GetDittaMansione_Lav(codiceLav, Now, codDitta, DittaReparto, mansione)
                    nomeComparto = GetAttributo("D_nomeComparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                    nomeArea = GetAttributo("D_nomeArea", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                End If

                ' Each code identifies one family-history record, and one record can yield from
                ' zero to twelve rows.
                lista = GetElencoCodici("ElencoAnamFamLavoratore", codiceLav, #1/1/1900#, #1/1/1900#, "", False)
                For Each codice As Integer In lista
                    Dim recordLavAnamFam As Record_Lav_AnamFam = Table_LavAnamFam_Get(codice, True)

                    ' The twelve slots map to two pathologies each for father, mother and four
                    ' collateral relatives: slots 1-2 father, 3-4 mother, 5-6 collaterale1, 7-8
                    ' collaterale2, 9-10 collaterale3, 11-12 collaterale4.
                    For index As Integer = 1 To 12
                        Dim parent As String = ""
                        Dim tipo As String = ""
                        Select Case index
                            Case 1
                                '"padre"
                                parent = systemDB.VociLingua(9999, "padre")
                                tipo = recordLavAnamFam.padre_patologia1
                            Case 2
                                '"padre"
                                parent = systemDB.VociLingua(9999, "padre")
                                tipo = recordLavAnamFam.padre_patologia2
                            Case 3
                                '"madre"
                                parent = systemDB.VociLingua(9999, "madre")
                                tipo = recordLavAnamFam.madre_patologia1
                            Case 4
                                '"madre"
                                parent = systemDB.VociLingua(9999, "madre")
                                tipo = recordLavAnamFam.madre_patologia2
                            Case 5
                                ' For collateral relatives the label is the text stored in the
                                ' record itself.
                                parent = recordLavAnamFam.collaterale1
                                tipo = recordLavAnamFam.collaterale1_patologia1
                            Case 6
                                parent = recordLavAnamFam.collaterale1
                                tipo = recordLavAnamFam.collaterale1_patologia2
                            Case 7
                                parent = recordLavAnamFam.collaterale2
                                tipo = recordLavAnamFam.collaterale2_patologia1
                            Case 8
                                parent = recordLavAnamFam.collaterale2
                                tipo = recordLavAnamFam.collaterale2_patologia2
                            Case 9
                                parent = recordLavAnamFam.collaterale3
                                tipo = recordLavAnamFam.collaterale3_patologia1
                            Case 10
                                parent = recordLavAnamFam.collaterale3
                                tipo = recordLavAnamFam.collaterale3_patologia2
                            Case 11
                                parent = recordLavAnamFam.collaterale4
                                tipo = recordLavAnamFam.collaterale4_patologia1
                            Case 12
                                parent = recordLavAnamFam.collaterale4
                                tipo = recordLavAnamFam.collaterale4_patologia2
                        End Select

                        ' "@@@@@" marks an unfilled field, and a slot is kept only when both its
                        ' relative and its pathology are filled. For example, if collaterale2 is
                        ' "@@@@@", slots 7 and 8 are both dropped even when their pathology fields
                        ' hold values.
                        If parent <> "@@@@@" And tipo <> "@@@@@" Then
                            Dim prestazione As Record_Prestazione = Nothing

                            prestazione.Reset(True)
                            prestazione.codDitta = codDitta
                            prestazione.comparto = nomeComparto
                            prestazione.area = nomeArea
                            prestazione.dittaReparto = DittaReparto
                            prestazione.codLav = codiceLav
                            prestazione.nome = nome
                            prestazione.sesso = sesso
                            prestazione.n_data = temp_data
                            prestazione.mansione = mansione

                            ' "PF" tags family-history rows; codicePrestazione is the family
                            ' record's code, so all rows from one record share it.
                            prestazione.classePrestazione = "PF"
                            prestazione.codicePrestazione = recordLavAnamFam.codice

                            ' No date is assigned to these rows, so data keeps whatever
                            ' Reset(True) leaves.
                            prestazione.tipo = tipo
                            ' numAllegato is reused here to carry the relative label of the row.
                            prestazione.numAllegato = parent

                            listaPrestazioni.Add(prestazione)
                        End If
                    Next
                Next
            Next
            ' The cancel and error handling below match GetElencoPatologie.
            Return listaPrestazioni
        Catch ex As Exception
            ExceptionMessage(ex)
            listaPrestazioni.Clear()
            Return listaPrestazioni
        Finally
            If flagProgressBar Then
                MainMenu.ProgressBar_Disattiva()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Ritorna l'elenco delle anamnesi lavorative dei lavoratori
    ''' </summary>
    Friend Function GetElencoAnamLav(ByVal elencoLavoratori As List(Of Integer), Optional ByVal dataInizio As Date = #1/1/1900#, Optional ByVal dataFine As Date = #1/1/1900#, Optional ByVal codiceDitta As Integer = 0, Optional ByVal flagProgressBar As Boolean = False, Optional ByRef flagAnnulla As Boolean = False) As List(Of Record_Prestazione)
        ' Unlike the other two functions, this one can be limited to a period and to a company
        ' subtree.
        Dim listaPrestazioni As New List(Of Record_Prestazione)
        Dim lista As New List(Of Integer)
        Dim elencoDitteDiscendenti As New List(Of Integer)
        Try
            listaPrestazioni.Clear()
            elencoDitteDiscendenti.Clear()

            ' A codiceDitta of 0 means no company filter. In that case the descendant list stays
            ' empty and is never consulted for inclusion.
            If codiceDitta <> 0 Then
                elencoDitteDiscendenti = ElencoDiscendentiDitta(codiceDitta)
            End If

            MainMenu.ProgressBar_Attiva(elencoLavoratori.Count + 1, 1, True, systemDB.VociLingua(9999, "Record"), True)
            For Each codiceLav As Integer In elencoLavoratori
                ' Here the per-worker fields are declared inside the loop, so every worker starts
                ' from fresh defaults without explicit resets.
                Dim codDitta As Integer = 0
                Dim DittaReparto As String = ""
                Dim nomeComparto As String = ""
                Dim nomeArea As String = ""
                Dim mansione As String = ""

                Dim nome As String = ""
                Dim sesso As String = "M"
                Dim temp_data As Date = #1/1/1900#
                MainMenu.ProgressBar_Incrementa()
                If MainMenu.ProgressBar_ButtonAnnullaClicked Then
                    listaPrestazioni.Clear()
                    flagAnnulla = True
                    Return listaPrestazioni
                End If

                ' Only the identity fields are read here, because company and job come from each
                ' work-history record below.
                Dim maxAnagr As String = GetAttributo("L_maxAnagr", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
                If IsNumeric(maxAnagr) Then
                    Dim codiceAnag As Integer = 0
                    Dim recordAnagrafica As Record_Lav_Anagrafica = Nothing
                    codiceAnag = CInt(maxAnagr)
                    recordAnagrafica = Table_LavAnagrafica_Get(codiceAnag, False)
                    nome = recordAnagrafica.nome
                    sesso = recordAnagrafica.sesso
                    temp_data = recordAnagrafica.n_data
                End If

                ' The dataFine and dataInizio arguments are forwarded to the code-list lookup that
                ' selects this worker's work-history records.
                lista = GetElencoCodici("ElencoMansioniLavoratore", codiceLav, dataFine, dataInizio, "", False)
                For Each codice As Integer In lista
                    Dim recordLavAnamLav As Record_Lav_AnamLav = Table_LavAnamLav_Get(codice, True)
                    ' Company, department and job are taken from each history record, so rows for
                    ' the same worker can show different companies.
                    codDitta = recordLavAnamLav.codDitta
                    ' Codes 0 and -99 are treated as having no registered company, and the
                    ' record's free-text company description is shown instead of a looked-up name.
                    If codDitta <> 0 And codDitta <> -99 Then
                        DittaReparto = GetAttributo("D_nomeDittaReparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                    Else
                        DittaReparto = recordLavAnamLav.descrDitta
                    End If
                    mansione = recordLavAnamLav.mansione

                    ' A row is kept when no filter is set or when its company is in the descendant
                    ' list. For example, with descendants [7, 9], a record with codDitta 9 is kept
                    ' and one with codDitta 12 is skipped.
                    If codiceDitta = 0 Or elencoDitteDiscendenti.Contains(codDitta) Then
                        Dim prestazione As Record_Prestazione = Nothing

                        ' Sector and area are looked up only for rows that pass the filter, using
                        ' the record's own codDitta, which may be 0 or -99.
                        nomeComparto = GetAttributo("D_nomeComparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                        nomeArea = GetAttributo("D_nomeArea", codDitta, #1/1/1900#, #1/1/1900#, "", 0)

                        prestazione.Reset(True)
                        prestazione.codDitta = codDitta
                        prestazione.comparto = nomeComparto
                        prestazione.area = nomeArea
                        prestazione.dittaReparto = DittaReparto
                        prestazione.codLav = codiceLav
                        prestazione.nome = nome
                        prestazione.sesso = sesso
                        prestazione.n_data = temp_data
                        prestazione.mansione = mansione

                        ' "AL" tags work-history rows, and data holds the record's start date as
                        ' stored, without the 1/1/1900 check applied to the end date.
                        prestazione.classePrestazione = "AL"
                        prestazione.codicePrestazione = recordLavAnamLav.codice
                        prestazione.data = recordLavAnamLav.inizio
                        ' An end date of 1/1/1900 means an open-ended entry and becomes Nothing.
                        If recordLavAnamLav.fine <> #1/1/1900# Then
                            prestazione.dataFine = recordLavAnamLav.fine
                        Else
                            prestazione.dataFine = Nothing
                        End If
                        ' mansGiudizio is reused to carry the work site, and the "@@@@@"
                        ' placeholder becomes an empty string.
                        If recordLavAnamLav.sede <> "@@@@@" Then
                            prestazione.mansGiudizio = recordLavAnamLav.sede
                        Else
                            prestazione.mansGiudizio = ""
                        End If
                        ' mansLimitazioni carries the contract label; a code of 0 or less shows
                        ' the language-table "n.d." text.
                        If recordLavAnamLav.codContratto > 0 Then
                            prestazione.mansLimitazioni = systemDB.VociLinguaElenco("Contratto", recordLavAnamLav.codContratto)
                        Else
                            prestazione.mansLimitazioni = systemDB.VociLingua(9999, "n.d.")
                        End If
                        ' mansPrescrizioni carries the working-hours label, with the same "n.d."
                        ' fallback for codes of 0 or less.
                        If recordLavAnamLav.codOrario > 0 Then
                            prestazione.mansPrescrizioni = systemDB.VociLinguaElenco("Orario", recordLavAnamLav.codOrario)
                        Else
                            prestazione.mansPrescrizioni = systemDB.VociLingua(9999, "n.d.")
                        End If

                        listaPrestazioni.Add(prestazione)
                    End If
                Next
            Next
            ' An empty list can mean no records, a filter that excluded everything, cancellation
            ' or an error; only cancellation also sets flagAnnulla.
            Return listaPrestazioni
        Catch ex As Exception
            ExceptionMessage(ex)
            listaPrestazioni.Clear()
            Return listaPrestazioni
        Finally
            ' The bar is closed only when the caller asked for it; otherwise it stays active for
            ' the caller to manage.
            If flagProgressBar Then
                MainMenu.ProgressBar_Disattiva()
            End If
        End Try
    End Function


#End Region

End Class
