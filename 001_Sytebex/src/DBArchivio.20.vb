' Exports one row per worker fitness judgment into the Leonardo table of the database passed in,
' so that the chemical-risk program can read the worker's personal data and health history. For
' each worker code, the function first builds a 149-slot string array holding the identity, family
' history and physiological data. It then fills the per-judgment slots for each of the worker's
' judgments and issues one INSERT per judgment, or one placeholder row when there are none. Each
' child record is looked up by a code read through GetAttributo or GetElencoCodici. In every
' record, "@@@@@", -99 and 1/1/1900 mark fields the code treats as not set. The first INSERT that
' reports no affected rows, or any exception, stops the export with False, and rows already
' written stay in the target database.
Option Strict Off
Option Explicit On

Imports LR
Imports GestioneDB

Partial Public Class DbArchivio

#Region "Funzioni per Leonardo"
    ''' <summary>
    ''' procedura che esporta i dati relativi all'anagrafica per il programma di valutazione del rischio chimico LEONARDO
    ''' </summary>
    ''' <remarks></remarks>
    Friend Function EsportaDatiLeo(ByVal fileLeo As DataAccess.Database) As Boolean
        ' comando and stringa are shared by every worker and judgment, so each use overwrites or
        ' resets them before appending.
        Dim comando As String = ""
        Dim stringa As String = ""
        Dim numRecord As Integer = 0
        Dim indice As Integer = 0
        Dim elenco As New List(Of Integer)
        Dim parametri As New List(Of Integer)

        Try
            parametri.Add(0)
            ' The single-element list holding 0, the two 1/1/1900 dates and the empty string are
            ' the arguments used here to get every worker code; the parameter list is cleared at
            ' once because it is not reused.
            elenco = GetElencoCodici("ElencoLavoratoriArchivio", parametri, #1/1/1900#, #1/1/1900#, "", False)
            parametri.Clear()

            For Each progrAn As Integer In elenco

                ' The three records are created anew for each worker, so a worker whose history is
                ' missing cannot inherit fields loaded for the previous worker.
                Dim RecLav_Anagrafica As New Record_Lav_Anagrafica
                Dim RecLav_AnamFam As New Record_Lav_AnamFam
                Dim RecLav_AnamFis As New Record_Lav_AnamFis

                Dim valore As String = ""
                Dim padrePat As String = ""
                Dim codice As Integer = 0
                Dim numAccGiudizi As Integer = 0

                Dim elencoGiudiziLavoratore As New List(Of Integer)
                Dim numGiud As Integer = 0

                '' ricerco la prossima visita
                Dim prossVis As String = "n.d."
                ' "n.d." is the default for both the next visit date and the job title when their
                ' attributes come back empty.
                Dim mansione As String = "n.d."

                numRecord += 1
                ' Only a non-empty attribute replaces the default. prossVis is later written as an
                ' extra value right after slot 6 of every row of this worker.
                valore = GetAttributo("L_dataProxVisita", progrAn, #1/1/1900#, #1/1/1900#, "", 0)
                If valore <> "" Then prossVis = valore

                '' assegnazione valori per l'inserimento nel db di leonardo
                Dim valori(148) As String ' valori dei dati da inserire nel database 

                valori(0) = progrAn.ToString ' codice lavoratore

                valore = GetAttributo("L_mansione", progrAn, #1/1/1900#, #1/1/1900#, "", 0)
                If valore <> "" Then mansione = valore

                ' Slot 148 is the last column. It is kept unchanged by both reset loops below, so
                ' every row of the worker carries the same job title.
                valori(148) = mansione

                valore = GetAttributo("L_maxAnagr", progrAn, #1/1/1900#, #1/1/1900#, "", 0)
                ' A non-numeric attribute means there is no personal-data record to load. The
                ' record is then reset, and its fields are tested against the sentinels just as a
                ' loaded record would be. Note that "0" passes this check, unlike the two
                ' anamnesis lookups below.
                If IsNumeric(valore) Then
                    codice = CInt(valore)
                    RecLav_Anagrafica = Table_LavAnagrafica_Get(codice, True)
                Else
                    RecLav_Anagrafica.Reset(True)
                End If

                ' Slots 1, 3 and 4 (tax code, name, birth date) are filled only from set fields.
                ' Slot 2 is never assigned in this function, so it is always exported as ''.
                If RecLav_Anagrafica.cf <> "@@@@@" Then valori(1) = RecLav_Anagrafica.cf

                If RecLav_Anagrafica.nome <> "@@@@@" Then valori(3) = RecLav_Anagrafica.nome

                If RecLav_Anagrafica.n_data <> #1/1/1900# Then valori(4) = RecLav_Anagrafica.n_data.ToShortDateString

                valore = GetAttributo("L_maxAnamFam", progrAn, #1/1/1900#, #1/1/1900#, "", 0)
                ' Both operands of And are evaluated, which is harmless here. A value of "0" is
                ' treated like a missing family-history code.
                If IsNumeric(valore) And valore <> "0" Then
                    codice = CInt(valore)
                    RecLav_AnamFam = Table_LavAnamFam_Get(codice, True)

                    ' The hereditary-disease text is always prefixed without a sentinel check.
                    ' Each set parent field is then appended with its own label, for example
                    ' "Eredopatie: x; Patologia padre: diabete; Età decesso madre: 80".
                    padrePat = "Eredopatie: " & RecLav_AnamFam.eredopatie

                    If RecLav_AnamFam.padre_patologia1 <> "@@@@@" Then padrePat &= "; Patologia padre: " & RecLav_AnamFam.padre_patologia1
                    If RecLav_AnamFam.padre_patologia2 <> "@@@@@" Then padrePat &= "; Patologia padre: " & RecLav_AnamFam.padre_patologia2
                    If RecLav_AnamFam.padre_etaDecesso <> -99 Then padrePat &= "; Età decesso padre: " & RecLav_AnamFam.padre_etaDecesso.ToString
                    If RecLav_AnamFam.padre_causaDecesso <> "@@@@@" Then padrePat &= "; Causa decesso padre: " & RecLav_AnamFam.padre_causaDecesso

                    If RecLav_AnamFam.madre_patologia1 <> "@@@@@" Then padrePat &= "; Patologia madre: " & RecLav_AnamFam.madre_patologia1
                    If RecLav_AnamFam.madre_patologia2 <> "@@@@@" Then padrePat &= "; Patologia madre: " & RecLav_AnamFam.madre_patologia2
                    If RecLav_AnamFam.madre_etaDecesso <> -99 Then padrePat &= "; Età decesso madre: " & RecLav_AnamFam.madre_etaDecesso.ToString
                    If RecLav_AnamFam.madre_causaDecesso <> "@@@@@" Then padrePat &= "; Causa decesso madre: " & RecLav_AnamFam.madre_causaDecesso

                    ' eredopatie e patologie familiari
                    valori(14) = padrePat

                    ' Slot 15 takes the family-history comments only when they are set. Slots 14
                    ' and 15 are both left untouched when the family-history code is missing or
                    ' "0".
                    If RecLav_AnamFam.commenti <> "@@@@@" Then valori(15) = RecLav_AnamFam.commenti
                End If

                valore = GetAttributo("L_maxAnamFis", progrAn, #1/1/1900#, #1/1/1900#, "", 0)
                If IsNumeric(valore) And valore <> "0" Then
                    codice = CInt(valore)
                    RecLav_AnamFis = Table_LavAnamFis_Get(codice, True)

                    ' padrePat is reused as a scratch buffer for each physiological field.
                    ' Resetting it to "" is what lets the "; " separators appear only between two
                    ' set parts, for example "Parto: naturale; Sviluppo: regolare" in slot 16.
                    padrePat = ""
                    If RecLav_AnamFis.parto <> "@@@@@" Then padrePat = "Parto: " & RecLav_AnamFis.parto
                    If RecLav_AnamFis.sviluppo <> "@@@@@" Then
                        If padrePat <> "" Then padrePat &= "; "
                        padrePat &= "Sviluppo: " & RecLav_AnamFis.sviluppo
                    End If
                    If padrePat <> "" Then
                        valori(16) = padrePat
                    End If

                    padrePat = ""
                    ' Any set value other than "N" counts as "Si". The activity type is appended
                    ' after it, for example "Si; corsa", and slot 33 stays empty when neither
                    ' field is set.
                    If RecLav_AnamFis.attFis <> "@@@@@" Then
                        If RecLav_AnamFis.attFis = "N" Then
                            padrePat = "No"
                        Else
                            padrePat = "Si"
                        End If
                    End If
                    If RecLav_AnamFis.attFisTipo <> "@@@@@" Then
                        If padrePat <> "" Then padrePat &= "; "
                        padrePat &= RecLav_AnamFis.attFisTipo
                    End If
                    If padrePat <> "" Then
                        valori(33) = padrePat
                    End If

                    '' anamnesi fisiologica
                    If RecLav_AnamFis.scolarita <> "@@@@@" Then valori(17) = RecLav_AnamFis.scolarita
                    ' Slots 18 to 21 are filled only when the personal-data record has sex "F".
                    ' This relies on RecLav_Anagrafica having been loaded or reset above.
                    If RecLav_Anagrafica.sesso = "F" Then
                        If RecLav_AnamFis.menarca <> -99 Then
                            ' Menarche values 0 and 1 have special texts. Any other value is read
                            ' as an age, so 13 becomes "13 anni".
                            Select Case RecLav_AnamFis.menarca
                                Case "0" ' PREPUBERE
                                    padrePat = "prepubere"
                                Case "1" ' AMENORREA PRIMARIA
                                    padrePat = "amenorrea primaria"
                                Case Else
                                    padrePat = RecLav_AnamFis.menarca.ToString & " anni"
                            End Select
                            valori(18) = padrePat
                        End If

                        '' impostazione del ciclo mestruale
                        If RecLav_AnamFis.ciclo <> "@@@@@" Or RecLav_AnamFis.noteCiclo <> "@@@@@" Then
                            padrePat = ""
                            If RecLav_AnamFis.ciclo <> "@@@@@" Then padrePat = "Mestruazioni: " & RecLav_AnamFis.ciclo
                            If RecLav_AnamFis.noteCiclo <> "@@@@@" Then
                                If padrePat <> "" Then
                                    padrePat &= "; " & RecLav_AnamFis.noteCiclo
                                Else
                                    padrePat = "Mestruazioni: " & RecLav_AnamFis.noteCiclo
                                End If
                            End If
                            valori(19) = padrePat
                        End If

                        '' impostazione numero gravidanze
                        numAccGiudizi = 0
                        If RecLav_AnamFis.anamOstetrica1 <> -99 Then numAccGiudizi += RecLav_AnamFis.anamOstetrica1
                        If RecLav_AnamFis.anamOstetrica2 <> -99 Then numAccGiudizi += RecLav_AnamFis.anamOstetrica2
                        valori(20) = numAccGiudizi.ToString

                        If RecLav_AnamFis.anamOstetrica3 <> -99 Then
                            numAccGiudizi = RecLav_AnamFis.anamOstetrica3
                        Else
                            numAccGiudizi = 0
                        End If
                        valori(21) = numAccGiudizi.ToString
                    End If

                    '' impostazione servizio militare
                    If RecLav_AnamFis.servMilit <> "@@@@@" Then
                        ' Only codes A, N and E are translated. Any other set code leaves slot 22
                        ' empty.
                        Select Case RecLav_AnamFis.servMilit
                            Case "A"
                                valori(22) = "assolto"
                            Case "N"
                                valori(22) = "non espletato per motivi non sanitari"
                            Case "E"
                                valori(22) = "esonerato per motivi sanitari"
                        End Select
                    End If
                End If


                '' giudizio di idoneità
                elencoGiudiziLavoratore = GetElencoCodici("ElencoGiudiziLavoratore", progrAn, #1/1/1900#, #1/1/1900#, "", False)

                ' A worker with no judgments still gets one row. Only the code, tax code, name,
                ' birth date and job title are kept, slot 5 is set to "XYZ", and every other slot,
                ' including the family and physiological ones filled above, is cleared.
                If elencoGiudiziLavoratore.Count = 0 Then
                    For i As Integer = 0 To 148
                        Select Case i
                            Case 0, 1, 3, 4, 148
                                ' non fare nulla
                            Case 5
                                valori(i) = "XYZ"
                            Case Else
                                valori(i) = ""
                        End Select
                    Next
                    ' The INSERT has no column list, so values are written purely by position.
                    ' Each non-empty value is quoted after passing through TogliApici, and empty
                    ' slots become ''.
                    comando = "INSERT INTO Leonardo VALUES ("
                    For num As Integer = 0 To 148
                        If valori(num) = "" Then
                            comando &= "''"
                        Else
                            comando &= "'" & TogliApici(valori(num)) & "'"
                        End If

                        If num < 148 Then
                            comando &= ", "
                        Else
                            comando &= ")"
                        End If

                        ' After slot 6 the next visit date is inserted as an extra value. The
                        ' statement therefore carries 150 values in this order: slots 0 to 6,
                        ' prossVis, slots 7 to 148.
                        If num = 6 Then
                            ' sono nella data della prossima visita
                            If prossVis = "" Then
                                comando &= "'',"
                            Else
                                comando &= "'" & TogliApici(prossVis) & "',"
                            End If
                        End If
                    Next

                    ' A result of zero or less counts as failure. The user sees the worker code
                    ' and the whole export stops with False, leaving the remaining workers
                    ' unexported.
                    If fileLeo.EseguiComando(comando) <= 0 Then
                        MsgBox("Errore Lavoratore " & progrAn.ToString)
                        Return False
                    End If

                    ' This skips the judgment loop, which would otherwise run zero times but is
                    ' bypassed outright.
                    Continue For
                End If

                ' elaborazione dei singoli giudizi del lavoratore
                For numGiud = 1 To elencoGiudiziLavoratore.Count

                    ' These records are new for each judgment, so a judgment without its own visit
                    ' or job record does not reuse the previous judgment's data.
                    Dim RecLav_Giudizi As New Record_Lav_Giudizi
                    Dim RecLav_Giudizi2 As New Record_Lav_Giudizi
                    Dim RecLav_AnamLav As New Record_Lav_AnamLav
                    Dim RecLav_Visite As New Record_Lav_Visite

                    Dim data As Date
                    Dim dataFin As Date

                    Dim elencoMansioniLavoratore As New List(Of Integer)
                    Dim elencoVisiteLavoratore As New List(Of Integer)
                    Dim elencoInfort As New List(Of Integer)
                    Dim elencoEsami As New List(Of Integer)
                    Dim elencoVacc As New List(Of Integer)
                    Dim elencoAnamPatRemLavoratore As New List(Of Integer)

                    Dim esami As String = ""
                    Dim altriEsami As String = ""
                    Dim infortuni As String = ""
                    Dim malattie As String = ""
                    Dim patologieRem As String = ""
                    Dim patologieProf As String = ""
                    Dim terapie As String = ""
                    Dim vacc As String = ""
                    Dim dataVacc As String = ""

                    Dim anniFumoG As Integer = 0

                    ''' assegnazione valori per l'inserimento nel db di leonardo
                    If numGiud > 1 Then
                        For i As Integer = 0 To 148
                            Select Case i
                                Case 0, 1, 3, 4, 14, 15 ' CF, Nome, data n., eredopatie 
                                Case 16, 17, 18, 19, 20, 21, 22, 33 ' con Giudizio; Parto; Sviluppo; info base
                                Case 148 ' mansione
                                ' non fare nulla
                                Case Else
                                    valori(i) = ""
                            End Select
                        Next
                    End If

                    RecLav_Giudizi = Table_LavGiudizi_Get(elencoGiudiziLavoratore.Item(numGiud - 1), True)

                    data = RecLav_Giudizi.data
                    ' Slot 6 is the judgment date, and it is directly followed in the INSERT by
                    ' the next visit date.
                    valori(6) = data.ToShortDateString
                    '' data giudizio

                    If RecLav_Giudizi.mansTipoGiudizio > 0 Then
                        stringa = systemDB.VociLinguaElenco("TipoGiudizio", RecLav_Giudizi.mansTipoGiudizio)
                    ElseIf RecLav_Giudizi.mansGiudizio <> "" Then
                        stringa = RecLav_Giudizi.mansGiudizio
                    Else
                        stringa = "?"
                    End If
                    valori(8) = stringa

                    If RecLav_Giudizi.mansPrescrizioni <> "@@@@@" Then valori(9) = RecLav_Giudizi.mansPrescrizioni
                    If RecLav_Giudizi.mansLimitazioni <> "@@@@@" Then valori(10) = RecLav_Giudizi.mansLimitazioni
                    If RecLav_Giudizi.commenti <> "@@@@@" Then valori(11) = RecLav_Giudizi.commenti

                    ' The period of a judgment runs from its date to one day after the date of the
                    ' next judgment in the list. For example, judgments on 10/3/2020 and 5/6/2021
                    ' give 10/3/2020 to 6/6/2021 for the first. The last judgment passes 1/1/1900
                    ' as its end.
                    If numGiud < elencoGiudiziLavoratore.Count Then
                        RecLav_Giudizi2 = Table_LavGiudizi_Get(elencoGiudiziLavoratore.Item(numGiud), True)
                        dataFin = RecLav_Giudizi2.data
                        dataFin = DateAdd(DateInterval.Day, 1, RecLav_Giudizi2.data)
                    Else
                        dataFin = #1/1/1900#
                    End If

                    ' Only the first job-history record in the period is used. Its exam list also
                    ' drives the split of exams into slots 42 and 80 below.
                    elencoMansioniLavoratore = GetElencoCodici("ElencoMansioniLavoratore", progrAn, data, dataFin, "", False)

                    ' inserimento attività svolta
                    If elencoMansioniLavoratore.Count > 0 Then
                        RecLav_AnamLav = Table_LavAnamLav_Get(elencoMansioniLavoratore(0), True)

                        'for esame compreso tra 0 e 11 se il nome dell'esame inizia con VISITA
                        'se lo trovi allora prendi il periodo come"prossima visita"
                        For i As Integer = 0 To 11
                            If RecLav_AnamLav.esami(i).ToUpper.StartsWith("VISITA") Then
                                valori(5) = RecLav_AnamLav.periodi(i).ToString
                                Exit For
                            End If
                        Next

                        ' Any value other than "N", including the sentinel, is exported as "Si" in
                        ' slot 12.
                        If RecLav_AnamLav.altraExp = "N" Then
                            valori(12) = "No"
                        Else
                            valori(12) = "Si"
                        End If

                        If RecLav_AnamLav.commenti <> "@@@@@" Then valori(13) = RecLav_AnamLav.commenti
                    Else
                        ' With no job record in the period, the record is reset. Slots 5, 12 and
                        ' 13 stay empty, and the exam comparison below runs against the reset exam
                        ' names.
                        RecLav_AnamLav.Reset(True)
                    End If

                    ' impostazione dei singoli esami effettuati
                    elencoEsami = GetElencoCodici("ElencoEsamiLavoratore", progrAn, data, dataFin, "", False)
                    For Each progrEsame As Integer In elencoEsami
                        Dim RecLav_Esami As New Record_Lav_Esami
                        Dim esamePres As Boolean = False

                        RecLav_Esami = Table_LavEsami_Get(progrEsame, True)

                        If RecLav_Esami.tipo <> "@@@@@" Then

                            ' An exam whose type matches one of the job record's 12 planned exams,
                            ' ignoring case, goes to slot 42. Any other exam goes to slot 80.
                            For i As Integer = 0 To 11
                                ' scorrere gli esami e capire se c'è almeno uno di quegli esami comuni
                                If RecLav_Esami.tipo.ToUpper = RecLav_AnamLav.esami(i).ToUpper Then
                                    esamePres = True
                                    Exit For
                                End If
                            Next

                            If esamePres Then
                                ' Duplicates are skipped by case-insensitive substring search on
                                ' the joined text. A type contained in one already listed is
                                ' therefore not added again.
                                If Not esami.ToUpper.Contains(RecLav_Esami.tipo.ToUpper) Then
                                    If esami <> "" Then esami &= "; "
                                    esami &= RecLav_Esami.tipo
                                End If
                            Else
                                If Not altriEsami.ToUpper.Contains(RecLav_Esami.tipo.ToUpper) Then
                                    If altriEsami <> "" Then altriEsami &= "; "
                                    altriEsami &= RecLav_Esami.tipo
                                End If
                            End If
                        End If
                    Next
                    If esami <> "" Then valori(42) = esami
                    If altriEsami <> "" Then valori(80) = altriEsami

                    ' inserimento infortunio e malattia professionale
                    elencoInfort = GetElencoCodici("ElencoInfortuniLavoratore", progrAn, data, dataFin, "", False)
                    ' Only records with both a type and a first damage description set are used.
                    ' Types containing "INFORTUNIO" feed slot 39, and types containing
                    ' "INVALIDITA" or "INPS" feed slot 40. Duplicate damage texts are found by
                    ' case-sensitive substring search.
                    For Each progr As Integer In elencoInfort
                        Dim RecLav_Infortuni As New Record_Lav_Infortuni

                        RecLav_Infortuni = Table_LavInfortuni_Get(progr, True)

                        If RecLav_Infortuni.tipo <> "@@@@@" And RecLav_Infortuni.tipoDanno1 <> "@@@@@" Then
                            If RecLav_Infortuni.tipo.ToUpper.Contains("INFORTUNIO") Then
                                If Not infortuni.Contains(RecLav_Infortuni.tipoDanno1) Then
                                    If infortuni <> "" Then infortuni &= "; "
                                    infortuni &= RecLav_Infortuni.tipoDanno1
                                End If
                            ElseIf RecLav_Infortuni.tipo.ToUpper.Contains("INVALIDITA") Or RecLav_Infortuni.tipo.ToUpper.Contains("INPS") Then
                                If Not malattie.Contains(RecLav_Infortuni.tipoDanno1) Then
                                    If malattie <> "" Then malattie &= "; "
                                    malattie &= RecLav_Infortuni.tipoDanno1
                                End If
                            End If
                        End If
                    Next
                    If infortuni <> "" Then valori(39) = infortuni
                    If malattie <> "" Then valori(40) = malattie

                    ' impostazione dellle vaccinazioni
                    elencoVacc = GetElencoCodici("ElencoVaccinazioniLavoratore", progrAn, data, dataFin, "", False)
                    For Each progr As Integer In elencoVacc
                        Dim RecLav_Vacc As New Record_Lav_Vaccinazioni

                        RecLav_Vacc = Table_LavVaccinazioni_Get(progr, True)
                        ' Each vaccination record holds up to five dates. A date is listed only
                        ' when it is set, not later than the judgment date and later than dataFin.
                        ' The type is appended once per listed date, so slots 44 and 43 stay
                        ' aligned item by item.
                        For i As Integer = 0 To 4
                            If RecLav_Vacc.data(i) <> #1/1/1900# Then
                                If RecLav_Vacc.data(i) <= data And RecLav_Vacc.data(i) > dataFin Then
                                    If vacc <> "" Then vacc &= "; "
                                    vacc &= RecLav_Vacc.tipo
                                    If dataVacc <> "" Then dataVacc &= "; "
                                    dataVacc &= RecLav_Vacc.data(i).ToShortDateString
                                End If
                            End If
                        Next
                    Next
                    If dataVacc <> "" Then valori(43) = dataVacc
                    If vacc <> "" Then valori(44) = vacc

                    '' impostazione delle patologie remote
                    elencoAnamPatRemLavoratore = GetElencoCodici("ElencoAnamPatRemLavoratore", progrAn, #1/1/1900#, #1/1/1900#, "", False)
                    For Each progr As Integer In elencoAnamPatRemLavoratore
                        Dim RecLav_AnamPatRem As New Record_Lav_AnamPatRem
                        Dim stato As String = ""

                        RecLav_AnamPatRem = Table_LavAnamPatRem_Get(progr, True)

                        ' verifica patologie prof. e patologie familiari intercorrenti
                        ' P = patologia professionale
                        ' R = patologia remota
                        If RecLav_AnamPatRem.dataInizio <> #1/1/1900# Then
                            If RecLav_AnamPatRem.dataInizio > data Then
                                stato = "N"
                            End If
                        End If
                        If RecLav_AnamPatRem.dataFine <> #1/1/1900# Then
                            If RecLav_AnamPatRem.dataFine <= dataFin Then
                                stato = "N"
                            End If
                        End If

                        If stato <> "N" Then
                            stato = "R"
                            ' A pathology that is not excluded counts as professional when it is
                            ' ongoing ("S"), when it has no end date, or when it ended less than
                            ' five calendar years from the judgment date. DateDiff by year counts
                            ' year boundaries, so an end in 2019 with a judgment in 2023 gives 4
                            ' ("P"), while an end in 2018 gives 5 ("R").
                            If RecLav_AnamPatRem.inAtto = "S" Then
                                stato = "P"
                            ElseIf RecLav_AnamPatRem.dataFine = #1/1/1900# Then
                                stato = "P"
                            ElseIf RecLav_AnamPatRem.dataFine <> #1/1/1900# Then
                                ' patologia non in atto e con data di fine
                                If Math.Abs(DateDiff(DateInterval.Year, RecLav_AnamPatRem.dataFine, data)) < 5 Then
                                    stato = "P"
                                End If
                            End If

                            If stato = "P" Then
                                ' patologia professionale
                                If Not patologieProf.ToUpper.Contains(RecLav_AnamPatRem.patologia.ToUpper) Then
                                    If patologieProf <> "" Then patologieProf &= "; "
                                    patologieProf &= RecLav_AnamPatRem.patologia
                                End If
                            Else
                                ' patologia remota  
                                If Not patologieRem.ToUpper.Contains(RecLav_AnamPatRem.patologia.ToUpper) Then
                                    If patologieRem <> "" Then patologieRem &= "; "
                                    patologieRem &= RecLav_AnamPatRem.patologia
                                End If
                            End If

                            ' verifica impostazione terapie effettuate
                            If RecLav_AnamPatRem.terapia1 <> "@@@@@" Then
                                If Not terapie.ToUpper.Contains(RecLav_AnamPatRem.terapia1.ToUpper) Then
                                    If terapie <> "" Then terapie &= "; "
                                    terapie &= RecLav_AnamPatRem.terapia1
                                End If
                            End If
                            If RecLav_AnamPatRem.terapia2 <> "@@@@@" Then
                                If Not terapie.ToUpper.Contains(RecLav_AnamPatRem.terapia2.ToUpper) Then
                                    If terapie <> "" Then terapie &= "; "
                                    terapie &= RecLav_AnamPatRem.terapia2
                                End If
                            End If
                        End If
                    Next
                    If patologieRem <> "" Then valori(36) = patologieRem
                    If patologieProf <> "" Then valori(37) = patologieProf
                    If terapie <> "" Then valori(35) = terapie

                    elencoVisiteLavoratore = GetElencoCodici("ElencoVisiteLavoratore", progrAn, data, dataFin, "", False)
                    ' Only the last visit in the period's list is exported. When the period has no
                    ' visit, every visit-derived slot stays empty for this row.
                    If elencoVisiteLavoratore.Count > 0 Then
                        RecLav_Visite = Table_LavVisite_Get(elencoVisiteLavoratore(elencoVisiteLavoratore.Count - 1), True)

                        ' impostazione tipo visita
                        If RecLav_Visite.tipo <> "@@@@@" Then valori(7) = RecLav_Visite.tipo

                        ' impostazione della dieta
                        If RecLav_Visite.dieta <> "@@@@@" Then valori(25) = RecLav_Visite.dieta

                        ' impostazione delle evacuazioni
                        If RecLav_Visite.alvo <> "@@@@@" Then valori(26) = RecLav_Visite.alvo

                        If RecLav_Visite.diuresi <> "@@@@@" Then valori(27) = RecLav_Visite.diuresi

                        If RecLav_Visite.fumo <> "@@@@@" Then
                            ' Smoking codes S, N and E become Si, No and Ex. Other set codes leave
                            ' slot 28 empty.
                            Select Case RecLav_Visite.fumo
                                Case "S"
                                    valori(28) = "Si"
                                Case "N"
                                    valori(28) = "No"
                                Case "E"
                                    valori(28) = "Ex"
                            End Select
                        End If

                        ' impostazione del numero di sigarette (nel programma di leonardo mettiamo la media giornaliera)
                        If RecLav_Visite.fumo_numSigG <> -99 Then valori(29) = RecLav_Visite.fumo_numSigG.ToString

                        ' impostazione anni di fumo
                        If RecLav_Visite.fumo_anni <> -99 Then valori(30) = RecLav_Visite.fumo_anni.ToString & " anni"

                        ' impostazione quantita di caffe
                        If RecLav_Visite.caffe <> -99 Then valori(31) = RecLav_Visite.caffe.ToString

                        ' impostazione altezza e peso
                        If RecLav_Visite.altezza <> -99 Then valori(45) = RecLav_Visite.altezza.ToString
                        If RecLav_Visite.peso <> -99 Then valori(46) = RecLav_Visite.peso.ToString

                        ' impostazione pressione
                        stringa = ""
                        ' Slot 55 is always written once a visit exists. With both values missing
                        ' it holds " - ", and with only the first value 80 it holds "80 - ".
                        If RecLav_Visite.pressMin <> -99 Then
                            stringa = RecLav_Visite.pressMin.ToString & " - "
                        Else
                            stringa = " - "
                        End If
                        If RecLav_Visite.pressMax <> -99 Then stringa &= RecLav_Visite.pressMax.ToString
                        valori(55) = stringa

                        ' impostazione frequenza cardiaca
                        If RecLav_Visite.freqCard <> -99 Then valori(56) = RecLav_Visite.freqCard.ToString

                        ' The spirits level and the alcohol text are merged into slot 32 with a ";
                        ' " only between two set parts, for example "Superalcolici: Moderato;
                        ' Alcolici: vino".
                        stringa = ""
                        ' impostazione superalcolici
                        If RecLav_Visite.superalcol <> "@@@@@" Then
                            Select Case RecLav_Visite.superalcol
                                Case "S"
                                    stringa = "Superalcolici: Saltuario"
                                Case "M"
                                    stringa = "Superalcolici: Moderato"
                                Case "F"
                                    stringa = "Superalcolici: Forte"
                                Case "N"
                                    stringa = "Superalcolici: No"
                            End Select
                        End If

                        ' impostazione di alcolici
                        If RecLav_Visite.alcolici <> "@@@@@" Then
                            If stringa <> "" Then stringa &= "; "
                            stringa &= "Alcolici: " & RecLav_Visite.alcolici
                        End If

                        If stringa <> "" Then valori(32) = stringa

                        ' impostazione altri sintomi
                        If RecLav_Visite.altriSintomi <> "@@@@@" Then valori(38) = RecLav_Visite.altriSintomi

                        If RecLav_Visite.note <> "@@@@@" Then valori(79) = RecLav_Visite.note

                        If RecLav_Visite.conclusioni <> "@@@@@" Then valori(81) = RecLav_Visite.conclusioni

                        If RecLav_Visite.consigli <> "@@@@@" Then valori(82) = RecLav_Visite.consigli


                        'impostazione dati esami generali
                        If RecLav_Visite.elencoEsami(12).stato = StatoEsame.NonFatto Then
                            stringa = "esame non effettuato"
                        Else
                            If RecLav_Visite.elencoEsami(12).stato = StatoEsame.Compatibile Then
                                stringa = "esame nella norma"
                            Else
                                stringa = "esame alterato"
                            End If

                            stringa &= "; " & systemDB.VociLingua(3506, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(7))

                            If RecLav_Visite.elencoEsami(3).campo(0) <> "@@@@@" Then
                                stringa &= "; " & systemDB.VociLingua(3515, "")
                                stringa &= ": " & RecLav_Visite.elencoEsami(3).campo(0)
                            End If

                            stringa &= "; " & systemDB.VociLingua(3507, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(8))

                            If RecLav_Visite.elencoEsami(3).campo(1) <> "@@@@@" Then
                                stringa &= "; " & systemDB.VociLingua(3516, "")
                                stringa &= ": " & RecLav_Visite.elencoEsami(3).campo(1)
                            End If

                            stringa &= "; " & systemDB.VociLingua(3508, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(9))

                            If RecLav_Visite.elencoEsami(3).campo(2) <> "@@@@@" Then
                                stringa &= "; " & systemDB.VociLingua(3517, "")
                                stringa &= ": " & RecLav_Visite.elencoEsami(3).campo(2)
                            End If

                            stringa &= "; " & systemDB.VociLingua(3509, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(10))

                            stringa &= "; " & systemDB.VociLingua(3510, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(11))

                            stringa &= "; " & systemDB.VociLingua(3511, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(12))

                            If RecLav_Visite.elencoEsami(3).campo(3) <> "@@@@@" Then
                                stringa &= "; " & systemDB.VociLingua(3516, "")
                                stringa &= ": " & RecLav_Visite.elencoEsami(3).campo(3)
                            End If

                            stringa &= "; " & systemDB.VociLingua(3512, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(13))

                            If RecLav_Visite.elencoEsami(3).campo(4) <> "@@@@@" Then
                                stringa &= "; " & systemDB.VociLingua(3515, "")
                                stringa &= ": " & RecLav_Visite.elencoEsami(3).campo(4)
                            End If

                            stringa &= "; " & systemDB.VociLingua(3513, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(14))

                            If RecLav_Visite.elencoEsami(3).campo(5) <> "@@@@@" Then
                                stringa &= "; " & systemDB.VociLingua(3515, "")
                                stringa &= ": " & RecLav_Visite.elencoEsami(3).campo(5)
                            End If

                            stringa &= "; " & systemDB.VociLingua(3514, "")
                            stringa &= ": " & convertSN(RecLav_Visite.elencoEsami(3).campo(15))

                            If RecLav_Visite.elencoEsami(3).campo(6) <> "@@@@@" Then
                                stringa &= "; " & systemDB.VociLingua(3515, "")
                                stringa &= ": " & RecLav_Visite.elencoEsami(3).campo(6)
                            End If
                        End If
                        valori(34) = stringa

                        ' From here on, each block maps the numeric state of one exam slot to a
                        ' text: 1 gives "nella norma", 2 gives "alterato", and anything else gives
                        ' "non effettuato". The block then copies one note field of the same exam
                        ' when it is set.
                        Select Case RecLav_Visite.elencoEsami(12).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(47) = stringa
                        If RecLav_Visite.elencoEsami(12).campo(10) <> "@@@@@" Then valori(48) = RecLav_Visite.elencoEsami(12).campo(10) ' tipo peso prova da sforzo

                        Select Case RecLav_Visite.elencoEsami(14).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(49) = stringa
                        If RecLav_Visite.elencoEsami(14).campo(4) <> "@@@@@" Then valori(50) = RecLav_Visite.elencoEsami(14).campo(4) ' tipo peso prova sforzo fine

                        Select Case RecLav_Visite.elencoEsami(13).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(51) = stringa
                        If RecLav_Visite.elencoEsami(13).campo(4) <> "@@@@@" Then valori(52) = RecLav_Visite.elencoEsami(13).campo(4) ' eco colore base

                        Select Case RecLav_Visite.elencoEsami(6).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(53) = stringa
                        If RecLav_Visite.elencoEsami(6).campo(6) <> "@@@@@" Then valori(54) = RecLav_Visite.elencoEsami(6).campo(6) 'rx torace

                        Select Case RecLav_Visite.elencoEsami(1).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(59) = stringa

                        Select Case RecLav_Visite.elencoEsami(7).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(61) = stringa
                        If RecLav_Visite.elencoEsami(7).campo(5) <> "@@@@@" Then valori(62) = RecLav_Visite.elencoEsami(7).campo(5) 'altri esami

                        Select Case RecLav_Visite.elencoEsami(15).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(71) = stringa

                        ' Both spine exams share slot 73 as one text, with the dorso-lumbar state
                        ' appended after "; ". Their set notes are joined with labels into slot
                        ' 74.
                        Select Case RecLav_Visite.elencoEsami(8).stato
                            Case 1
                                stringa = "esame rachide cervicale nella norma"
                            Case 2
                                stringa = "esame rachide cervicale alterato"
                            Case Else
                                stringa = "esame rachide cervicale non effettuato"
                        End Select

                        Select Case RecLav_Visite.elencoEsami(9).stato
                            Case 1
                                stringa &= "; esame rachide dorso-lombare nella norma"
                            Case 2
                                stringa &= "; esame rachide dorso-lombare alterato"
                            Case Else
                                stringa &= "; esame rachide dorso-lombare non effettuato"
                        End Select
                        valori(73) = stringa

                        If RecLav_Visite.elencoEsami(8).campo(6) <> "@@@@@" Then
                            stringa = "Rachide cervicale: " & RecLav_Visite.elencoEsami(8).campo(6)
                        Else
                            stringa = ""
                        End If

                        If RecLav_Visite.elencoEsami(9).campo(8) <> "@@@@@" Then
                            If stringa <> "" Then stringa &= "; "
                            stringa &= "Rachide dorso-lombare: " & RecLav_Visite.elencoEsami(9).campo(8)
                        End If
                        valori(74) = stringa 'rachide dorso-lombare

                        Select Case RecLav_Visite.elencoEsami(10).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(75) = stringa

                        Select Case RecLav_Visite.elencoEsami(11).stato
                            Case 1
                                stringa = "esame nella norma"
                            Case 2
                                stringa = "esame alterato"
                            Case Else
                                stringa = "esame non effettuato"
                        End Select
                        valori(77) = stringa

                        '' assegnazione del fumo di tabbacco
                        valore = RecLav_Visite.elencoEsami(22).campo(29)
                        Select Case valore
                            Case "2"
                                anniFumoG = 0
                                stringa = "0 punti"
                            Case "3"
                                anniFumoG = 1
                                stringa = "1 punto"
                            Case "4"
                                anniFumoG = 2
                                stringa = "2 punti"
                            Case "5"
                                anniFumoG = 3
                                stringa = "3 punti"
                            Case "6"
                                anniFumoG = 4
                                stringa = "4 punti"
                            Case Else
                                anniFumoG = 0
                                stringa = "n.d."
                        End Select

                        valori(144) = stringa

                        valore = RecLav_Visite.elencoEsami(22).campo(30)
                        Select Case valore
                            Case "2"
                                anniFumoG += 0
                                stringa = "0 punti"
                            Case "3"
                                anniFumoG += 1
                                stringa = "1 punto"
                            Case "4"
                                anniFumoG += 2
                                stringa = "2 punti"
                            Case "5"
                                anniFumoG += 3
                                stringa = "3 punti"
                            Case "6"
                                anniFumoG += 4
                                stringa = "4 punti"
                            Case Else
                                anniFumoG += 0
                                stringa = "n.d."
                        End Select

                        valori(145) = stringa

                        valore = RecLav_Visite.elencoEsami(22).campo(31)
                        Select Case valore
                            Case "2"
                                anniFumoG += 0
                                stringa = "0 punti"
                            Case "3"
                                anniFumoG += 1
                                stringa = "1 punto"
                            Case "4"
                                anniFumoG += 2
                                stringa = "2 punti"
                            Case "5"
                                anniFumoG += 3
                                stringa = "3 punti"
                            Case "6"
                                anniFumoG += 4
                                stringa = "4 punti"
                            Case Else
                                anniFumoG += 0
                                stringa = "n.d."
                        End Select

                        valori(146) = stringa
                        ' The total is written even when all three fields are "n.d.", in which
                        ' case it is "0 punti".
                        valori(147) = anniFumoG.ToString & " punti"

                    End If

                    ' The INSERT is built the same way as the placeholder row: positional values,
                    ' TogliApici on each non-empty slot, and the next visit date after slot 6. Its
                    ' order must match the columns of the Leonardo table.
                    comando = "INSERT INTO Leonardo VALUES ("
                    For num As Integer = 0 To 148
                        If valori(num) = "" Then
                            comando &= "''"
                        Else
                            comando &= "'" & TogliApici(valori(num)) & "'"
                        End If

                        If num < 148 Then
                            comando &= ", "
                        Else
                            comando &= ")"
                        End If

                        If num = 6 Then
                            ' sono nella data della prossima visita
                            If prossVis = "" Then
                                comando &= "'',"
                            Else
                                comando &= "'" & TogliApici(prossVis) & "',"
                            End If
                        End If
                    Next
                    ' A command that reports no affected rows stops the export for all remaining
                    ' judgments and workers, and returns False.
                    If Not fileLeo.EseguiComando(comando) > 0 Then
                        MsgBox("Errore Lavoratore " & progrAn.ToString)
                        Return False
                    End If
                Next
            Next
            ' True is returned only after every worker, and every judgment of each worker,
            ' produced a successful INSERT.
            Return True
        Catch ex As Exception
            ' Any exception raised while reading the archive or writing to the target is reported
            ' through ExceptionMessage. It ends the export with False, and rows already inserted
            ' remain.
            ExceptionMessage(ex)
            Return False
        End Try
    End Function
#End Region

End Class
