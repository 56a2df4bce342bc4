' Builds the lists of services shown in the history printout: exams, judgements, vaccinations and
' visits, workplace inspections, injuries, and requested checks. Each service becomes a
' Record_Prestazione row tagged with a class code ("E", "G", "VA", "VI", "S", "I", "AR"). The
' worker-based functions share one pattern: optionally expand a company code into its descendant
' list, start the main menu progress bar, then for each worker load the latest registry data,
' fetch service codes, find the company and job held on each service date, filter by company and
' copy fields. Every function returns an empty list and sets flagAnnulla when Cancel is pressed,
' returns an empty list after reporting an exception, and closes the progress bar in Finally only
' when flagProgressBar is True.
Imports System.Data.OleDb
Imports GestioneDB.GbC

Partial Public Class DbArchivio


#Region "StampaStorico"

    ''' <summary>
    ''' Crea l'elenco delle prestazioni erogate ai lav nel periodo specificato considerando solo le tabelle: { LavEsami, LavGiudizi, LavVaccinazioni, LavVisite }
    ''' </summary>
    ''' <param name="elencoLavoratori">elenco dei codici dei lavoratori</param>
    ''' <returns>Una List(Of Record_Prestazione)</returns>
    Friend Function GetElencoPrestazioni(ByVal elencoLavoratori As List(Of Integer), _
                                         ByVal flagEsami As Boolean, _
                                         ByVal flagGiudizi As Boolean, _
                                         ByVal flagVaccinazioni As Boolean, _
                                         ByVal flagVisite As Boolean, _
                                         Optional ByVal dataInizio As Date = Nothing, _
                                         Optional ByVal dataFine As Date = Nothing, _
                                         Optional ByVal codiceDitta As Integer = 0, _
                                         Optional ByVal flagTariffe As Boolean = False, _
                                         Optional ByVal flagProgressBar As Boolean = False, _
                                         Optional ByRef flagAnnulla As Boolean = False) As List(Of Record_Prestazione)

        ' Result list. On cancel or on exception it is cleared and returned, so callers get an
        ' empty list in both cases and tell a cancel apart only through flagAnnulla.
        Dim elencoRecord As New List(Of Record_Prestazione)
        ' Descendant company codes used as the filter. It stays empty when codiceDitta is 0, and
        ' in that case the filter is skipped rather than matching nothing.
        Dim elencoCodiciDitte As New List(Of Integer)
        ' Reused for every service type of every worker; each GetElencoCodici call replaces its
        ' content.
        Dim elencoCodici As New List(Of Integer)

        ' These are rewritten for each service by GetDittaMansione_Lav for that service's date,
        ' and comparto and area are then looked up from codDitta, so they always describe the
        ' company on the service date.
        Dim codDitta As Integer = 0
        Dim dittaReparto As String = ""
        Dim comparto As String = ""
        Dim area As String = ""
        Dim mansione As String = ""

        Try

            elencoRecord.Clear()
            elencoCodiciDitte.Clear()

            ' SE E' STATO SPECIFICATO UN CODICE DITTA, ALLORA CREO L'ELENCO DEI CODICI DELLE DITTE DI SECONDO LIVELLO
            If codiceDitta <> 0 Then
                ' The list returned by ElencoDiscendentiDitta replaces the empty one; later
                ' Contains checks compare each service's company against it.
                elencoCodiciDitte = ElencoDiscendentiDitta(codiceDitta)
            End If

            ' PREPARO LA PROGRESS BAR
            Call MainMenu.ProgressBar_Attiva(elencoLavoratori.Count + 1, _
                                             1, _
                                             True, _
                                             systemDB.VociLingua(9999, "Record"), _
                                             True)
            ' The bar was sized to the worker count + 1 and advances once per worker, so with 10
            ' workers it reaches 10 of 11 steps when the loop ends.
            For Each codiceLavoratore As Integer In elencoLavoratori

                ' Ho bisogno di questi dati per la costruzione del record
                ' e li archivio in questo punto perché poi verranno
                ' riusati per ogni ciclo del for
                Dim nome As String = ""
                ' Fallback values used when the worker has no numeric L_maxAnagr attribute: empty
                ' name, sex "M" and a default Date as birth date. They are declared inside the
                ' loop, so each worker starts from these values instead of the previous worker's.
                Dim sesso As String = "M"
                Dim maxAnagr As String = ""
                Dim n_data As New Date

                ' AGGIORNO LA PROGRESS BAR
                Call MainMenu.ProgressBar_Incrementa()

                ' VERIFICO SE E' STATO PREMUTO IL PULSANTE ANNULLA
                If MainMenu.ProgressBar_ButtonAnnullaClicked = True Then
                    ' Cancel discards everything already collected and reports the cancel through
                    ' the ByRef flagAnnulla; the Finally block still runs on this return.
                    elencoRecord.Clear()
                    flagAnnulla = True
                    Return elencoRecord
                End If

                ' L_maxAnagr comes back as a string. It is converted with CInt and used as the
                ' registry record key only when IsNumeric accepts it, so a blank value keeps the
                ' fallbacks above.
                maxAnagr = GetAttributo("L_maxAnagr", codiceLavoratore, Nothing, Nothing, "", 0)
                If IsNumeric(maxAnagr) Then
                    Dim codiceAnagrafica As Integer = 0
                    Dim rAnag As New Record_Lav_Anagrafica
                    codiceAnagrafica = CInt(maxAnagr)
                    rAnag = Table_LavAnagrafica_Get(codiceAnagrafica, False)
                    nome = rAnag.nome
                    sesso = rAnag.sesso
                    n_data = rAnag.n_data
                End If

                ' ESAMI
                If flagEsami = True Then
                    ' dataValoreEsame holds the exam date used to find the company; flagDita holds
                    ' the keep/drop decision for each exam.
                    Dim dataValoreEsame As Date
                    Dim flagDita As Boolean

                    ' CREO LA LISTA DEI CODICI DEGLI ESAMI SVOLTI DAL LAVORATORE
                    elencoCodici = GetElencoCodici("ElencoEsamiLavoratore", codiceLavoratore, dataFine, dataInizio, "", False)

                    ' The code lists in this file are requested with dataFine passed before
                    ' dataInizio. Each returned code is loaded into its full record before the
                    ' company check.
                    For Each codiceEsame As Integer In elencoCodici
                        Dim rEsami As New Record_Lav_Esami
                        rEsami = Table_LavEsami_Get(codiceEsame, True)
                        ' DETERMINO A QUALE DITTA (O REPARTO) APPARTENEVA IL LAVORATORE AL MOMENTO
                        ' DELL'ESAME. VALE ZERO SE SI TRATTA DELLA SEDE LEGALE
                        dataValoreEsame = rEsami.data
                        Call GetDittaMansione_Lav(codiceLavoratore, dataValoreEsame, codDitta, dittaReparto, mansione)

                        ' Keep rule: with codiceDitta = 0, every exam is kept. Otherwise an exam
                        ' is kept only if the company found for its date is in the descendant
                        ' list. Example: if ElencoDiscendentiDitta returned {12, 14}, an exam done
                        ' while assigned to 12 is kept and one done at 30 is dropped.
                        flagDita = ((codiceDitta = 0) Or elencoCodiciDitte.Contains(codDitta))
                        If flagDita = True Then
                            Dim rPrest As New Record_Prestazione
                            ' Sector and area names come from the company on the exam date, not
                            ' from the filter company codiceDitta.
                            comparto = GetAttributo("D_nomeComparto", codDitta, Nothing, Nothing, "", 0)
                            area = GetAttributo("D_nomeArea", codDitta, Nothing, Nothing, "", 0)
                            ' Reset(True) is called before any field is set. Fields not assigned
                            ' below, such as subCodicePrestazione or mansGiudizio, keep what Reset
                            ' leaves in them.
                            rPrest.Reset(True)
                            rPrest.codDitta = codDitta
                            rPrest.comparto = comparto
                            rPrest.area = area
                            rPrest.dittaReparto = dittaReparto
                            rPrest.codLav = codiceLavoratore
                            rPrest.nome = nome
                            rPrest.sesso = sesso
                            rPrest.n_data = n_data
                            rPrest.mansione = mansione
                            ' Class code "E" marks exam rows, and the same code is passed to
                            ' GetTariffaPrestazione, so tariffs are looked up per class.
                            rPrest.classePrestazione = "E"
                            rPrest.codicePrestazione = rEsami.codice
                            rPrest.data = rEsami.data
                            rPrest.tipo = rEsami.tipo
                            ' When numAllegato holds the marker "@@@@@", it is written out as an
                            ' empty string instead of the marker.
                            If rEsami.numAllegato <> "@@@@@" Then
                                rPrest.numAllegato = rEsami.numAllegato
                            Else
                                rPrest.numAllegato = ""
                            End If
                            rPrest.prestExt = rEsami.prestExt
                            rPrest.nellaNorma = rEsami.nellaNorma
                            rPrest.compatibile = rEsami.compatibile
                            ' A tariff is computed only when tariffs are requested and the exam
                            ' was not external (prestExt = "N"); otherwise it is 0. The lookup
                            ' uses class "E", the exam type, Year(rPrest.data) and the company on
                            ' the exam date, so exams from different years or companies can get
                            ' different tariffs.
                            If flagTariffe = True And rEsami.prestExt = "N" Then
                                rPrest.tariffa = GetTariffaPrestazione("E", rPrest.tipo, Year(rPrest.data), rPrest.codDitta)
                            Else
                                rPrest.tariffa = 0
                            End If
                            elencoRecord.Add(rPrest)
                        End If
                    Next
                End If

                ' GIUDIZI
                If flagGiudizi = True Then
                    Dim dataValoreGiudizio As Date
                    Dim flagDita As Boolean

                    ' Judgements go through the same date-to-company resolution and descendant
                    ' filter as exams.
                    elencoCodici = GetElencoCodici("ElencoGiudiziLavoratore", codiceLavoratore, dataFine, dataInizio, "", False)

                    For Each codiceGiudizio As Integer In elencoCodici
                        Dim rGiudizi As New Record_Lav_Giudizi
                        rGiudizi = Table_LavGiudizi_Get(codiceGiudizio, True)
                        ' DETERMINO A QUALE DITTA (O REPARTO) APPARTENEVA IL LAVORATORE AL MOMENTO
                        ' DELL'ACCERTAMENTO. VALE ZERO SE SI TRATTA DELLA SEDE LEGALE
                        dataValoreGiudizio = rGiudizi.data
                        Call GetDittaMansione_Lav(codiceLavoratore, dataValoreGiudizio, codDitta, dittaReparto, mansione)

                        flagDita = ((codiceDitta = 0) Or elencoCodiciDitte.Contains(codDitta))
                        If flagDita = True Then
                            Dim rPrest As New Record_Prestazione
                            Dim esitoDesc As String = ""
                            comparto = GetAttributo("D_nomeComparto", codDitta, Nothing, Nothing, "", 0)
                            area = GetAttributo("D_nomeArea", codDitta, Nothing, Nothing, "", 0)
                            rPrest.Reset(True)
                            rPrest.codDitta = codDitta
                            rPrest.comparto = comparto
                            rPrest.area = area
                            rPrest.dittaReparto = dittaReparto
                            rPrest.codLav = codiceLavoratore
                            rPrest.nome = nome
                            rPrest.sesso = sesso
                            rPrest.n_data = n_data
                            rPrest.mansione = mansione
                            ' Class "G" rows get an empty tipo and, further down, a tariff of 0
                            ' even when flagTariffe is True.
                            rPrest.classePrestazione = "G"
                            rPrest.codicePrestazione = rGiudizi.codice
                            rPrest.data = rGiudizi.data
                            rPrest.tipo = ""
                            ' Outcome text depends on the risk type. A value of 1 or less gives
                            ' the localized "n.a.", and a value above 4 gives the localized
                            ' no-professional-risk text. Values above 1 and up to 4 use the
                            ' localized TipoGiudizio list entry when mansTipoGiudizio is positive,
                            ' and the free text mansGiudizio otherwise. Example: tipoRischio 3
                            ' with mansTipoGiudizio 0 outputs mansGiudizio as stored.
                            If rGiudizi.tipoRischio <= 1 Then
                                esitoDesc = systemDB.VociLingua(5638, "n.a.") '"n.a." non applicabile
                            ElseIf rGiudizi.tipoRischio > 4 Then
                                esitoDesc = systemDB.VociLingua(9999, "assenza di rischi professionali")
                            Else
                                If rGiudizi.mansTipoGiudizio > 0 Then
                                    esitoDesc = systemDB.VociLinguaElenco("TipoGiudizio", rGiudizi.mansTipoGiudizio)
                                Else
                                    esitoDesc = rGiudizi.mansGiudizio
                                End If
                            End If
                            rPrest.mansGiudizio = esitoDesc
                            ' Limitations and prescriptions turn "@@@@@" into an empty string,
                            ' like the exam attachment number. The two category fields below are
                            ' copied unchanged.
                            If rGiudizi.mansLimitazioni <> "@@@@@" Then
                                rPrest.mansLimitazioni = rGiudizi.mansLimitazioni
                            Else
                                rPrest.mansLimitazioni = ""
                            End If
                            If rGiudizi.mansPrescrizioni <> "@@@@@" Then
                                rPrest.mansPrescrizioni = rGiudizi.mansPrescrizioni
                            Else
                                rPrest.mansPrescrizioni = ""
                            End If
                            rPrest.mansLimitazioniCategorie = rGiudizi.mansLimitazioniCategorie
                            rPrest.mansPrescrizioniCategorie = rGiudizi.mansPrescrizioniCategorie
                            rPrest.tariffa = 0
                            elencoRecord.Add(rPrest)
                        End If
                    Next
                End If

                ' VACCINAZIONI
                If flagVaccinazioni = True Then
                    Dim dataValore As Date
                    Dim flagDita As Boolean

                    ' Vaccination codes are fetched like the other services, but each dose date is
                    ' then checked again below against dataInizio and dataFine.
                    elencoCodici = GetElencoCodici("ElencoVaccinazioniLavoratore", codiceLavoratore, dataFine, dataInizio, "", False)

                    For Each codiceVacc As Integer In elencoCodici
                        Dim rVacc As New Record_Lav_Vaccinazioni
                        rVacc = Table_LavVaccinazioni_Get(codiceVacc, True)
                        ' A vaccination record has five dose slots, indexes 0 to 4. Each filled
                        ' slot is a separate service with its own date, company, filter decision
                        ' and tariff.
                        For n As Integer = 0 To 4
                            dataValore = rVacc.data(n)
                            ' A slot equal to the default Date is empty and yields no row.
                            If dataValore <> New Date Then
                                ' Both bounds are inclusive, so a dose dated exactly dataInizio or
                                ' dataFine is kept.
                                If dataValore >= dataInizio And _
                                   dataValore <= dataFine Then
                                    ' DETERMINO A QUALE DITTA (O REPARTO) APPARTENEVA IL LAVORATORE AL MOMENTO
                                    ' DELL'ACCERTAMENTO. VALE ZERO SE SI TRATTA DELLA SEDE LEGALE
                                    GetDittaMansione_Lav(codiceLavoratore, dataValore, codDitta, dittaReparto, mansione)

                                    flagDita = ((codiceDitta = 0) Or elencoCodiciDitte.Contains(codDitta))
                                    If flagDita = True Then
                                        Dim rPrest As New Record_Prestazione
                                        comparto = GetAttributo("D_nomeComparto", codDitta, Nothing, Nothing, "", 0)
                                        area = GetAttributo("D_nomeArea", codDitta, Nothing, Nothing, "", 0)
                                        rPrest.Reset(True)
                                        rPrest.codDitta = codDitta
                                        rPrest.comparto = comparto
                                        rPrest.area = area
                                        rPrest.dittaReparto = dittaReparto
                                        rPrest.codLav = codiceLavoratore
                                        rPrest.nome = nome
                                        rPrest.sesso = sesso
                                        rPrest.n_data = n_data
                                        rPrest.mansione = mansione
                                        ' Class "VA" rows store the slot index in
                                        ' subCodicePrestazione. Doses in slots 0 and 2 of one
                                        ' vaccination give two rows with the same
                                        ' codicePrestazione and sub-codes 0 and 2.
                                        rPrest.classePrestazione = "VA"
                                        rPrest.codicePrestazione = rVacc.codice
                                        rPrest.subCodicePrestazione = n
                                        rPrest.data = rVacc.data(n)
                                        rPrest.tipo = rVacc.tipo
                                        rPrest.prestExt = rVacc.prestExt(n)
                                        ' The external flag is read per dose, so within one
                                        ' vaccination some doses can be priced and others get 0.
                                        If flagTariffe = True And rVacc.prestExt(n) = "N" Then
                                            rPrest.tariffa = GetTariffaPrestazione("VA", rPrest.tipo, Year(rPrest.data), rPrest.codDitta)
                                        Else
                                            rPrest.tariffa = 0
                                        End If
                                        elencoRecord.Add(rPrest)
                                    End If
                                End If
                            End If
                        Next
                    Next
                End If

                ' VISITE
                If flagVisite = True Then
                    Dim dataValoreVisita As Date
                    Dim flagDita As Boolean

                    elencoCodici = GetElencoCodici("ElencoVisiteLavoratore", codiceLavoratore, dataFine, dataInizio, "", False)

                    For Each codiceVisita As Integer In elencoCodici
                        Dim rVis As New Record_Lav_Visite
                        ' Reset for each visit; set to True only when an exam attached to the
                        ' visit is in the Alterato state.
                        Dim flagEseguito As Boolean = False
                        rVis = Table_LavVisite_Get(codiceVisita, True)

                        ' IMPOSTO "EXTERESE" SU "SI" SE E' PRESENTE ALMENO UN ESAME ESEGUITO
                        ' ALL'ESTERNO NELLA VISITA ACCESSORIA SPECIFICATA
                        ' DETERMINO A QUALE DITTA (O REPARTO) APPARTENEVA IL LAVORATORE AL MOMENTO
                        ' DELL'ACCERTAMENTO. VALE ZERO SE SI TRATTA DELLA SEDE LEGALE
                        dataValoreVisita = rVis.data
                        Call GetDittaMansione_Lav(codiceLavoratore, dataValoreVisita, codDitta, dittaReparto, mansione)

                        flagDita = ((codiceDitta = 0) Or elencoCodiciDitte.Contains(codDitta))
                        If flagDita = True Then
                            Dim rPrest As New Record_Prestazione
                            comparto = GetAttributo("D_nomeComparto", codDitta, Nothing, Nothing, "", 0)
                            area = GetAttributo("D_nomeArea", codDitta, Nothing, Nothing, "", 0)

                            ' Scans the attached exams and stops at the first one whose stato is
                            ' StatoEsame.Alterato. With an empty array the loop bound is -1, the
                            ' body never runs and flagEseguito stays False.
                            Dim elenco() As Record_Lav_Visite_Esami = rVis.elencoEsami
                            For i As Integer = 0 To elenco.Length - 1
                                Dim rVisEse As Record_Lav_Visite_Esami = elenco(i)
                                If rVisEse.stato = StatoEsame.Alterato Then
                                    flagEseguito = True
                                    Exit For
                                End If
                            Next

                            rPrest.Reset(True)
                            rPrest.codDitta = codDitta
                            rPrest.comparto = comparto
                            rPrest.area = area
                            rPrest.dittaReparto = dittaReparto
                            rPrest.codLav = codiceLavoratore
                            rPrest.nome = nome
                            rPrest.sesso = sesso
                            rPrest.n_data = n_data
                            rPrest.mansione = mansione
                            rPrest.classePrestazione = "VI"
                            rPrest.codicePrestazione = rVis.codice
                            rPrest.data = rVis.data
                            rPrest.tipo = rVis.tipo
                            ' For visits, nellaNorma is "S" when an altered exam was found and "N"
                            ' otherwise, so it is derived here, while for exams it is copied from
                            ' the exam record.
                            If flagEseguito = True Then
                                rPrest.nellaNorma = "S"
                            Else
                                rPrest.nellaNorma = "N"
                            End If
                            ' Visit tariffs ignore external flags and type. With flagTariffe set,
                            ' every kept visit is priced with class "VI", an empty type, the year
                            ' of the visit and the company on that date.
                            If flagTariffe = True Then
                                rPrest.tariffa = GetTariffaPrestazione("VI", "", Year(rPrest.data), rPrest.codDitta)
                            Else
                                rPrest.tariffa = 0
                            End If
                            elencoRecord.Add(rPrest)
                        End If
                    Next
                End If
            Next

            ' Reached only when all workers were processed without cancel. Rows are grouped by
            ' worker and, within a worker, appear in the order exams, judgements, vaccinations,
            ' visits.
            Return elencoRecord

        Catch ex As Exception
            ' After the message is shown, partial results are discarded and an empty list is
            ' returned.
            Call ExceptionMessage(ex)
            elencoRecord.Clear()
            Return elencoRecord
        Finally
            ' The bar is activated at the start regardless of flagProgressBar, but this block
            ' closes it only when flagProgressBar is True.
            If flagProgressBar = True Then
                Call MainMenu.ProgressBar_Disattiva()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Crea l'elenco dei sopralluoghi eseguiti nelle ditte specificate
    ''' </summary>
    ''' <param name="elencoDitte">elenco dei codici delle ditte</param>
    ''' <returns>Una List(Of Record_Prestazione)</returns>
    Friend Function GetElencoSopralluoghi(ByVal elencoDitte As List(Of Integer), _
                                          Optional ByVal dataInizio As Date = Nothing, _
                                          Optional ByVal dataFine As Date = Nothing, _
                                          Optional ByVal flagTariffe As Boolean = False, _
                                          Optional ByVal flagProgressBar As Boolean = False, _
                                          Optional ByRef flagAnnulla As Boolean = False) As List(Of Record_Prestazione)

        ' One list for all the given companies; inspections are appended company by company in the
        ' order of elencoDitte.
        Dim elencoRecord As New List(Of Record_Prestazione)

        Try

            ' PREPARO LA PROGRESS BAR
            Call MainMenu.ProgressBar_Attiva(elencoDitte.Count + 1, _
                                             1, _
                                             True, _
                                             systemDB.VociLingua(9999, "Record"), _
                                             True)

            ' Only the listed company codes are queried; unlike the worker-based functions, there
            ' is no descendant expansion here.
            For Each codiceDitta As Integer In elencoDitte

                ' SOPRALLUOGHI
                Dim elencoCodici As New List(Of Integer)
                ' Inspection codes for this company, with dataFine passed before dataInizio as in
                ' the other lists.
                elencoCodici = GetElencoCodici("ElencoSopralluoghiDitta", codiceDitta, dataFine, dataInizio, "", False)

                For Each codiceSopralluogo As Integer In elencoCodici
                    Dim rPrest As New Record_Prestazione
                    Dim rSopral As New Record_Ditte_Sopralluoghi
                    Dim codDitta As Integer = 0
                    Dim dittaReparto As String = ""
                    Dim comparto As String = ""
                    Dim area As String = ""

                    ' AGGIORNO LA PROGRESS BAR
                    Call MainMenu.ProgressBar_Incrementa()

                    ' VERIFICO SE E' STATO PREMUTO IL PULSANTE ANNULLA
                    If MainMenu.ProgressBar_ButtonAnnullaClicked = True Then
                        ' Cancel is checked once per inspection here, and it empties the list and
                        ' sets flagAnnulla as in the other functions.
                        elencoRecord.Clear()
                        flagAnnulla = True
                        Return elencoRecord
                    End If

                    ' The inspection is loaded with False as the second argument, while worker
                    ' services use True. Its own codDitta is used to look up the department,
                    ' sector and area names below.
                    rSopral = Table_DitteSopralluoghi_Get(codiceSopralluogo, False)
                    codDitta = rSopral.codDitta
                    dittaReparto = GetAttributo("D_nomeDittaReparto", codDitta, Nothing, Nothing, "", 0)
                    comparto = GetAttributo("D_nomeComparto", codDitta, Nothing, Nothing, "", 0)
                    area = GetAttributo("D_nomeArea", codDitta, Nothing, Nothing, "", 0)
                    rPrest.Reset(True)
                    ' codDitta in the output row is the queried code from elencoDitte, while the
                    ' names come from the company stored on the inspection. The tariff lookup also
                    ' uses the queried code.
                    rPrest.codDitta = codiceDitta
                    rPrest.comparto = comparto
                    rPrest.area = area
                    rPrest.dittaReparto = dittaReparto
                    ' Inspections are tied to no worker: codLav is 0, and name, sex and job are
                    ' empty strings.
                    rPrest.codLav = 0
                    rPrest.classePrestazione = "S"
                    rPrest.codicePrestazione = rSopral.codice
                    ' The inspection date is dataVisita; its year is the one passed to the tariff
                    ' lookup.
                    rPrest.data = rSopral.dataVisita
                    ' tipo holds localized display text, not a type code. The tariff lookup gets
                    ' class "S" with an empty type instead.
                    rPrest.tipo = systemDB.VociLingua(9999, "Sopralluogo")
                    rPrest.nome = ""
                    rPrest.sesso = ""
                    rPrest.mansione = ""
                    If flagTariffe = True Then
                        rPrest.tariffa = GetTariffaPrestazione("S", "", Year(rPrest.data), rPrest.codDitta)
                    Else
                        rPrest.tariffa = 0
                    End If
                    elencoRecord.Add(rPrest)
                Next
            Next

            ' Rows follow the order of elencoDitte and, within a company, the order of the
            ' returned codes.
            Return elencoRecord

        Catch ex As Exception
            ' Errors are reported and give an empty list, the same result as a company set with no
            ' inspections.
            Call ExceptionMessage(ex)
            elencoRecord.Clear()
            Return elencoRecord
        Finally
            If flagProgressBar = True Then
                Call MainMenu.ProgressBar_Disattiva()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Crea l'elenco degli infortuni dei lavoratori specificati
    ''' </summary>
    ''' <param name="elencoLavoratori">elenco dei codici dei lavoratori</param>
    ''' <returns>Una List(Of Record_Prestazione)</returns>
    Friend Function GetElencoInfortuni(ByVal elencoLavoratori As List(Of Integer), _
                                       Optional ByVal dataInizio As Date = Nothing, _
                                       Optional ByVal dataFine As Date = Nothing, _
                                       Optional ByVal codiceDitta As Integer = 0, _
                                       Optional ByVal flagProgressBar As Boolean = False, _
                                       Optional ByRef flagAnnulla As Boolean = False) As List(Of Record_Prestazione)

        Dim elencoRecord As New List(Of Record_Prestazione)
        Dim elencoCodiciDitte As New List(Of Integer)
        Dim elencoCodici As New List(Of Integer)

        Dim codDitta As Integer = 0
        Dim dittaReparto As String = ""
        Dim comparto As String = ""
        Dim area As String = ""
        Dim mansione As String = ""

        Try

            elencoRecord.Clear()
            elencoCodiciDitte.Clear()

            ' SE E' STATO SPECIFICATO UN CODICE DITTA, ALLORA CREO L'ELENCO DEI CODICI DELLE DITTE DI SECONDO LIVELLO
            If codiceDitta <> 0 Then
                ' Same descendant expansion as in GetElencoPrestazioni; with codiceDitta = 0 the
                ' list stays empty and no filtering happens.
                elencoCodiciDitte = ElencoDiscendentiDitta(codiceDitta)
            End If

            ' PREPARO LA PROGRESS BAR
            Call MainMenu.ProgressBar_Attiva(elencoLavoratori.Count + 1, _
                                             1, _
                                             True, _
                                             systemDB.VociLingua(9999, "Record"), _
                                             True)

            For Each codiceLavoratore As Integer In elencoLavoratori

                ' Ho bisogno di questi dati per la costruzione del record
                ' e li archivio in questo punto perché poi verranno
                ' riusati per ogni ciclo del for
                Dim nome As String = ""
                Dim sesso As String = "M"
                Dim maxAnagr As String = ""
                Dim n_data As New Date

                ' AGGIORNO LA PROGRESS BAR
                Call MainMenu.ProgressBar_Incrementa()

                ' VERIFICO SE E' STATO PREMUTO IL PULSANTE ANNULLA
                If MainMenu.ProgressBar_ButtonAnnullaClicked = True Then
                    elencoRecord.Clear()
                    flagAnnulla = True
                    Return elencoRecord
                End If

                ' Registry data for the worker, read as in GetElencoPrestazioni. Without a numeric
                ' L_maxAnagr, the rows get an empty name, sex "M" and a default birth date.
                maxAnagr = GetAttributo("L_maxAnagr", codiceLavoratore, Nothing, Nothing, "", 0)
                If IsNumeric(maxAnagr) Then
                    Dim codiceAnagrafica As Integer = 0
                    Dim rAnag As New Record_Lav_Anagrafica
                    codiceAnagrafica = CInt(maxAnagr)
                    rAnag = Table_LavAnagrafica_Get(codiceAnagrafica, False)
                    nome = rAnag.nome
                    sesso = rAnag.sesso
                    n_data = rAnag.n_data
                End If

                ' Injuries are always collected; this function has no per-type flags like
                ' GetElencoPrestazioni.
                Dim dataValoreInfortunio As Date
                Dim flagDita As Boolean

                elencoCodici = GetElencoCodici("ElencoInfortuniLavoratore", codiceLavoratore, dataFine, dataInizio, "", False)

                For Each codiceInfortunio As Integer In elencoCodici
                    Dim rInfort As New Record_Lav_Infortuni
                    rInfort = Table_LavInfortuni_Get(codiceInfortunio, True)
                    ' DETERMINO A QUALE DITTA (O REPARTO) APPARTENEVA IL LAVORATORE AL MOMENTO
                    ' DELL'ACCERTAMENTO. VALE ZERO SE SI TRATTA DELLA SEDE LEGALE
                    dataValoreInfortunio = rInfort.data
                    ' The injury date decides which company and job appear on the row and whether
                    ' the company filter keeps it.
                    Call GetDittaMansione_Lav(codiceLavoratore, dataValoreInfortunio, codDitta, dittaReparto, mansione)

                    flagDita = ((codiceDitta = 0) Or elencoCodiciDitte.Contains(codDitta))
                    If flagDita = True Then
                        Dim rPrest As New Record_Prestazione
                        comparto = GetAttributo("D_nomeComparto", codDitta, Nothing, Nothing, "", 0)
                        area = GetAttributo("D_nomeArea", codDitta, Nothing, Nothing, "", 0)
                        rPrest.Reset(True)
                        rPrest.codDitta = codDitta
                        rPrest.comparto = comparto
                        rPrest.area = area
                        rPrest.dittaReparto = dittaReparto
                        rPrest.codLav = codiceLavoratore
                        rPrest.nome = nome
                        rPrest.sesso = sesso
                        rPrest.n_data = n_data
                        rPrest.mansione = mansione
                        ' Class "I". The two damage types are stored in the mansLimitazioni and
                        ' mansPrescrizioni fields, with "@@@@@" replaced by empty strings. No
                        ' tariff is assigned here.
                        rPrest.classePrestazione = "I"
                        rPrest.codicePrestazione = rInfort.codice
                        rPrest.data = rInfort.data
                        rPrest.tipo = rInfort.tipo
                        If rInfort.tipoDanno1 <> "@@@@@" Then
                            rPrest.mansLimitazioni = rInfort.tipoDanno1
                        Else
                            rPrest.mansLimitazioni = ""
                        End If
                        If rInfort.tipoDanno2 <> "@@@@@" Then
                            rPrest.mansPrescrizioni = rInfort.tipoDanno2
                        Else
                            rPrest.mansPrescrizioni = ""
                        End If
                        elencoRecord.Add(rPrest)
                    End If
                Next

            Next

            ' Rows are grouped by worker, in the order of elencoLavoratori.
            Return elencoRecord

        Catch ex As Exception
            Call ExceptionMessage(ex)
            elencoRecord.Clear()
            Return elencoRecord
        Finally
            If flagProgressBar = True Then
                Call MainMenu.ProgressBar_Disattiva()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Crea l'elenco degli accertamenti richiesti per i lavoratori specificati
    ''' </summary>
    ''' <param name="elencoLavoratori">elenco dei codici dei lavoratori</param>
    ''' <returns>Una List(Of Record_Prestazione)</returns>
    Friend Function GetElencoAccertamentiRichiesti( _
                                            ByVal elencoLavoratori As List(Of Integer), _
                                            Optional ByVal dataInizio As Date = Nothing, _
                                            Optional ByVal dataFine As Date = Nothing, _
                                            Optional ByVal codiceDitta As Integer = 0, _
                                            Optional ByVal flagProgressBar As Boolean = False, _
                                            Optional ByRef flagAnnulla As Boolean = False) As List(Of Record_Prestazione)

        ' Same result list handling as the other functions: it is emptied on cancel or error.
        Dim elencoRecord As New List(Of Record_Prestazione)
        Dim elencoCodiciDitte As New List(Of Integer)
        Dim elencoCodici As New List(Of Integer)

        Dim codDitta As Integer = 0
        Dim dittaReparto As String = ""
        Dim comparto As String = ""
        Dim area As String = ""
        Dim mansione As String = ""

        Try

            elencoRecord.Clear()
            elencoCodiciDitte.Clear()

            ' SE E' STATO SPECIFICATO UN CODICE DITTA, ALLORA CREO L'ELENCO DEI CODICI DELLE DITTE DI SECONDO LIVELLO
            If codiceDitta <> 0 Then
                ' Descendant list for the company filter; left empty when no company code is
                ' given.
                elencoCodiciDitte = ElencoDiscendentiDitta(codiceDitta)
            End If

            ' PREPARO LA PROGRESS BAR
            Call MainMenu.ProgressBar_Attiva(elencoLavoratori.Count + 1, _
                                             1, _
                                             True, _
                                             systemDB.VociLingua(9999, "Record"), _
                                             True)

            For Each codiceLavoratore As Integer In elencoLavoratori

                ' Ho bisogno di questi dati per la costruzione del record
                ' e li archivio in questo punto perché poi verranno
                ' riusati per ogni ciclo del for
                Dim nome As String = ""
                Dim sesso As String = "M"
                Dim maxAnagr As String = ""
                Dim n_data As New Date

                ' AGGIORNO LA PROGRESS BAR
                Call MainMenu.ProgressBar_Incrementa()

                ' VERIFICO SE E' STATO PREMUTO IL PULSANTE ANNULLA
                If MainMenu.ProgressBar_ButtonAnnullaClicked = True Then
                    elencoRecord.Clear()
                    flagAnnulla = True
                    Return elencoRecord
                End If

                ' Registry lookup as in GetElencoPrestazioni; without a numeric L_maxAnagr the
                ' defaults are kept.
                maxAnagr = GetAttributo("L_maxAnagr", codiceLavoratore, Nothing, Nothing, "", 0)
                If IsNumeric(maxAnagr) Then
                    Dim codiceAnagrafica As Integer = 0
                    Dim rAnag As New Record_Lav_Anagrafica
                    codiceAnagrafica = CInt(maxAnagr)
                    rAnag = Table_LavAnagrafica_Get(codiceAnagrafica, False)
                    nome = rAnag.nome
                    sesso = rAnag.sesso
                    n_data = rAnag.n_data
                End If

                Dim dataValoreAccert As Date
                Dim flagDita As Boolean

                elencoCodici = GetElencoCodici("ElencoAccertamentiRichiestiLavoratore", codiceLavoratore, dataFine, dataInizio, "", False)

                For Each codiceAccert As Integer In elencoCodici
                    Dim rAccert As New Record_Lav_AccertRichiesti
                    rAccert = Table_LavAccertRichiesti_Get(codiceAccert, True)
                    ' DETERMINO A QUALE DITTA (O REPARTO) APPARTENEVA IL LAVORATORE AL MOMENTO
                    ' DELL'ACCERTAMENTO. VALE ZERO SE SI TRATTA DELLA SEDE LEGALE
                    dataValoreAccert = rAccert.scadenza
                    ' Requested checks are dated by their due date (scadenza). Both the company
                    ' lookup here and the row date below use it, so a check is placed under the
                    ' company the worker belongs to on its due date.
                    Call GetDittaMansione_Lav(codiceLavoratore, dataValoreAccert, codDitta, dittaReparto, mansione)

                    ' With codiceDitta = 0 every check is kept; otherwise only those whose
                    ' due-date company is in the descendant list.
                    flagDita = ((codiceDitta = 0) Or elencoCodiciDitte.Contains(codDitta))
                    If flagDita = True Then
                        Dim rPrest As New Record_Prestazione
                        comparto = GetAttributo("D_nomeComparto", codDitta, Nothing, Nothing, "", 0)
                        area = GetAttributo("D_nomeArea", codDitta, Nothing, Nothing, "", 0)
                        rPrest.Reset(True)
                        rPrest.codDitta = codDitta
                        rPrest.comparto = comparto
                        rPrest.area = area
                        rPrest.dittaReparto = dittaReparto
                        rPrest.codLav = codiceLavoratore
                        rPrest.nome = nome
                        rPrest.sesso = sesso
                        rPrest.n_data = n_data
                        rPrest.mansione = mansione
                        ' Class "AR" rows carry only worker and company data, the due date and the
                        ' type; no tariff is computed.
                        rPrest.classePrestazione = "AR"
                        rPrest.codicePrestazione = rAccert.codice
                        rPrest.data = rAccert.scadenza
                        rPrest.tipo = rAccert.tipo
                        elencoRecord.Add(rPrest)
                    End If
                Next

            Next

            ' Rows are grouped by worker in the order of elencoLavoratori.
            Return elencoRecord

        Catch ex As Exception
            Call ExceptionMessage(ex)
            elencoRecord.Clear()
            Return elencoRecord
        Finally
            ' As in the other functions, the bar is closed here only when flagProgressBar is True.
            If flagProgressBar = True Then
                Call MainMenu.ProgressBar_Disattiva()
            End If
        End Try

    End Function

#End Region

End Class
