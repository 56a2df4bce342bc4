' Fills the detail rows of a visit report with five blocks of content. These are measurements and
' exam outcomes (H), recent exam results with attachment references (I), visit conclusions, worker
' advice and the next-visit deadline (J), the judgement issued around the visit (K), and
' judgements from a date range ending at the visit (L). Each filler appends Record_Stampa_Det rows
' to actStampa.elencoRighe, stamping each row with numGruppo and a number taken by incrementing
' the ByRef numRiga, so fillers called in turn with the same counter keep numbering sequential.
' Long text is split by DividiRighe into one row per piece, and "@@@@@" and -99 act as empty-value
' markers. Every filler returns 1, or reports the exception through ExceptionMessage and returns
' -1, keeping rows already added.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module FunzioniStampa

#Region "Funzioni Specifiche per stampa scaglionata"

    ''' <summary>
    ''' Writes a measurements line (weight, height, BMI, blood pressure) followed by a title row and
    ''' text rows for each exam and questionnaire with a printable outcome.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_H(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        Dim actRiga As New Record_Stampa_Det
        Dim testoCompleto As String = ""
        Dim testoRiga As String = ""
        Dim testo As String = ""

        Try
            ' Each case adds one measurement only when its source values are not -99, the marker
            ' for a missing reading; cases with no text are skipped when joining.
            For ind As Integer = 1 To 5
                testo = ""
                Select Case ind
                    Case 1
                        If actVisita.peso <> -99 Then testo = CStr(systemDB.get_VociLingua(4203, "Peso:")) & " " & actVisita.peso.ToString & " " & CStr(systemDB.get_VociLingua(4478, "kg"))
                    Case 2
                        If actVisita.altezza <> -99 Then testo = CStr(systemDB.get_VociLingua(4204, "Altezza:")) & " " & actVisita.altezza.ToString & " " & CStr(systemDB.get_VociLingua(4479, "cm"))
                    Case 3
                        ' BMI needs both weight and height; calcolaBMI receives them as strings,
                        ' and an empty result drops the BMI entry entirely.
                        If actVisita.peso <> -99 And actVisita.altezza <> -99 Then
                            testo = calcolaBMI(actVisita.peso.ToString, actVisita.altezza.ToString)            ' -- Calcolo BMI -- 
                            If testo <> "" Then testo = CStr(systemDB.get_VociLingua(9999, "BMI")) & ": " & testo
                        End If
                    Case 4
                        ' Printed as minimum then maximum, e.g. pressMin 80 and pressMax 120 give
                        ' "Pressione: 80 - 120 mmHg".
                        If actVisita.pressMax <> -99 And actVisita.pressMin <> -99 Then
                            testo = CStr(systemDB.get_VociLingua(4205, "Pressione:")) & " " & actVisita.pressMin.ToString
                            testo = testo & " - " & actVisita.pressMax.ToString & " " & CStr(systemDB.get_VociLingua(4480, "mmHg"))
                        End If
                End Select
                ' Entries are joined with "; ", e.g. weight 70 with height missing and pressure
                ' 80/120 gives "Peso: 70 kg; Pressione: 80 - 120 mmHg".
                If testo <> "" Then
                    If testoCompleto <> "" Then testoCompleto &= "; "
                    testoCompleto &= testo
                End If
            Next

            ' The loop ends only once DividiRighe has consumed the whole text, each piece going
            ' into column ore(1) as a separate numbered row.
            While testoCompleto <> ""
                ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                DividiRighe(testoCompleto, testoRiga, 145)
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(testoRiga, 145)
                actStampa.elencoRighe.Add(actRiga)
            End While
            ' Two passes over the 23 entries 0 to 22: pass 1 prints only type "E" exams and pass 2
            ' only type "Q" questionnaires, so every exam appears before every questionnaire
            ' whatever their positions in the list.
            For ciclo As Integer = 1 To 2
                For ind As Integer = 0 To 22
                    With actVisita.elencoEsami(ind)
                        If Not .obsoleto Then
                            If ciclo = 1 And .tipo = "E" Then            '-- Esami normali --  
                                If .stato = StatoEsame.Compatibile Then
                                    ' GetDefaultNDN is called with a 1-based position, so entry 0
                                    ' asks for default 1.
                                    testo = GetDefaultNDN("APP", ind + 1)
                                ElseIf .stato = StatoEsame.Alterato Then
                                    testo = getTestoAlterato(actVisita.elencoEsami(ind))
                                Else
                                    ' Any state other than Compatibile or Alterato leaves the text
                                    ' empty, so the entry prints nothing, not even its name row.
                                    testo = ""
                                End If
                                ' A title row with the exam name in ore(0), cut to 200 characters,
                                ' precedes the wrapped outcome rows in ore(1).
                                If testo <> "" Then
                                    actRiga.Reset(True)
                                    actRiga.gruppo = numGruppo
                                    numRiga = numRiga + 1
                                    actRiga.riga = numRiga
                                    actRiga.ore(0) = Left(.nome, 200)
                                    actStampa.elencoRighe.Add(actRiga)
                                    While testo <> ""
                                        ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                                        DividiRighe(testo, testoRiga, 145)
                                        actRiga.Reset(True)
                                        actRiga.gruppo = numGruppo
                                        numRiga = numRiga + 1
                                        actRiga.riga = numRiga
                                        actRiga.ore(1) = Left(testoRiga, 145)
                                        actStampa.elencoRighe.Add(actRiga)
                                    End While
                                End If

                            ElseIf ciclo = 2 And .tipo = "Q" Then                                 ' --- Questionari ---
                                If .stato = StatoEsame.Compatibile Then
                                    testo = GetDefaultNDN("APP", ind + 1)
                                ElseIf .stato = StatoEsame.Alterato Then
                                    testo = CStr(systemDB.get_VociLingua(4377, "alterato"))
                                    ' An altered questionnaire gets a fixed localized word, plus
                                    ' the professional-risk compatibility note when statoComp is
                                    ' "S"; getTestoAlterato is used only for exams.
                                    If .statoComp = "S" Then testo &= " (" & CStr(systemDB.get_VociLingua(4572, "compatibile con i rischi professionali")) & ")"
                                Else
                                    testo = ""
                                End If
                                If testo <> "" Then
                                    actRiga.Reset(True)
                                    actRiga.gruppo = numGruppo
                                    numRiga = numRiga + 1
                                    actRiga.riga = numRiga
                                    actRiga.ore(0) = Left(CStr(systemDB.get_VociLingua(4477, "Questionario")) & " " & .nome, 200)
                                    actStampa.elencoRighe.Add(actRiga)
                                    While testo <> ""
                                        ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                                        DividiRighe(testo, testoRiga, 145)
                                        actRiga.Reset(True)
                                        actRiga.gruppo = numGruppo
                                        numRiga = numRiga + 1
                                        actRiga.riga = numRiga
                                        actRiga.ore(1) = Left(testoRiga, 145)
                                        actStampa.elencoRighe.Add(actRiga)
                                    End While
                                End If
                            End If
                        End If

                    End With

                Next
            Next

            ' Reached only if no exception occurred while building every row.
            riempiTab_Visita_Righe_H = 1

        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_H = -1
        End Try
    End Function

    ''' <summary>
    ''' Lists the worker's exams from a window around the visit, one block per exam: an outcome
    ''' header with date and type, and an optional attachment-number row.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_I(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        Dim actRiga As New Record_Stampa_Det
        Dim datadal As Date
        Dim datadalSopra As Date
        Dim elenco As New List(Of Integer)
        Dim actEsame As New Record_Lav_Esami
        Dim codice As Integer
        Dim testata As String = ""
        Dim testoRiga As String = ""
        Dim stringa As String = ""
        Dim rientro As Boolean = False

        Try
            ' -- ElencoEsami privi di conclusioni --
            datadal = DateAdd(DateInterval.Month, 2, actVisita.data)
            datadalSopra = DateAdd(DateInterval.Month, -36, actVisita.data)
            elenco = archivioDB.GetElencoCodici("ElencoEsamiLavoratorePerTipo", actVisita.codLav, datadal, datadalSopra, "", False)

            ' rientro is raised per exam so that only the first row of each exam carries its date
            ' and type.
            For Each codice In elenco
                rientro = True
                actEsame = archivioDB.Table_LavEsami_Get(codice, False)
                testata = CStr(systemDB.get_VociLingua(4229, "Esito:"))
                ' A "S" in nellaNorma replaces the conclusions with the localized "within normal
                ' limits" text.
                If actEsame.nellaNorma = "S" Then
                    testata &= " " & CStr(systemDB.get_VociLingua(9999, "Nella norma"))
                Else
                    ' conclusioni(0) is always appended, even when empty; conclusioni(1) and (2)
                    ' only when non-empty.
                    testata = testata & " " & actEsame.conclusioni(0)
                    If actEsame.conclusioni(1) <> "" Then testata &= " " & actEsame.conclusioni(1)
                    If actEsame.conclusioni(2) <> "" Then testata &= " " & actEsame.conclusioni(2)
                End If
                ' testata always starts with the "Esito:" label here, so in practice the
                ' compatibility note depends only on compatibile being "S".
                If testata <> "" AndAlso actEsame.compatibile = "S" Then
                    testata &= " (" & CStr(systemDB.get_VociLingua(4572, "compatibile con i rischi professionali")) & ")"
                End If
                ' Both 0 and -99.99 count as no numeric result; otherwise e.g. 5.2 with unit mg/dl
                ' appends " ; Risultato 5.2 mg/dl".
                If actEsame.risultato(0) <> 0 And actEsame.risultato(0) <> -99.99 Then testata &= " ; " & CStr(systemDB.get_VociLingua(3324, "Risultato")) & " " & actEsame.risultato(0).ToString & " " & actEsame.um
                ' Wrapped at 75 characters into ore(5), although the column accepts up to 100.
                While testata <> ""
                    ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                    DividiRighe(testata, testoRiga, 75)
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    ' Only the first piece of each exam gets the date and type in ore(4);
                    ' continuation rows leave that column empty.
                    If rientro Then
                        actRiga.ore(4) = Left(actEsame.data.ToShortDateString & "  " & actEsame.tipo, 135)
                        rientro = False
                    End If
                    actRiga.ore(5) = Left(testoRiga, 100)
                    actStampa.elencoRighe.Add(actRiga)
                End While
                ' -- Riga sequente contenente il riferimento all'Allegato clinico --
                If actEsame.numAllegato <> "" And actEsame.numAllegato <> "@@@@@" Then
                    ' The attachment row is added only when numAllegato is neither empty nor
                    ' "@@@@@", and it uses ore(5) alone.
                    testata = CStr(systemDB.get_VociLingua(5378, "Numero allegato")) & ": " & actEsame.numAllegato
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(5) = (Left(testata.Trim, 100))
                    actStampa.elencoRighe.Add(actRiga)
                End If
        
            Next

            riempiTab_Visita_Righe_I = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_I = -1
        End Try
    End Function

    ' -- Tabella Riguardante il periodo della Prossima Visita --
    Private Function riempiTab_Visita_Righe_J(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        ' Prints the visit conclusions, the advice given to the worker and, when one can be
        ' derived, the date by which a new visit is due.
        Dim actRiga As New Record_Stampa_Det
        Dim actAnamLav As New Record_Lav_AnamLav
        Dim rec As Integer = 0
        Dim perFormula As Integer = 0
        Dim nuovaVisita As String
        Dim testo As String = ""
        Dim testata As String = ""
        Dim stringa As String = ""
        Dim scadenza As Date = actVisita.data
        Dim scadAccertamento As String = ""
        Dim k As Integer

        Try

            ' -- Esito Visita  --
            If actVisita.conclusioni <> "@@@@@" Then
                ' "@@@@@" means no conclusions were recorded; an empty value also prints no rows
                ' because the loop below is skipped.
                testata = actVisita.conclusioni
            End If
            While testata <> ""
                ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                DividiRighe(testata, stringa, 145)
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(stringa, 145)
                actStampa.elencoRighe.Add(actRiga)
            End While
            ' -- Prescrizione/Advice/Servizi --
            If actVisita.consigli <> "@@@@@" Then
                ' An empty spacer row precedes the advice title so the section stands apart from
                ' the conclusions.
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actStampa.elencoRighe.Add(actRiga)
                ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                ' The advice title goes in ore(0) and the advice text below it in ore(1), wrapped
                ' at 145 characters.
                testata = CStr(systemDB.get_VociLingua(5159, "Consigli al lavoratore"))
                actRiga.ore(0) = Left(testata, 100)
                actStampa.elencoRighe.Add(actRiga)
                testata = actVisita.consigli
                While testata <> ""
                    ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                    DividiRighe(testata, stringa, 145)
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(1) = Left(stringa, 145)
                    actStampa.elencoRighe.Add(actRiga)
                End While
            End If

            ' -- Prossima Visita --
            nuovaVisita = archivioDB.GetAttributo("L_maxLav", actVisita.codLav, actVisita.data, #1/1/1900#, "", 0)
            ' The "L_maxLav" lookup, given the visit date and 1/1/1900 as bounds, yields a record
            ' code only when numeric; otherwise no period is read and perFormula stays 0.
            If IsNumeric(nuovaVisita) Then
                rec = CInt(nuovaVisita)
                actAnamLav = archivioDB.Table_LavAnamLav_Get(rec, False)
                For k = 0 To 11
                    ' The first of the 12 exam slots equal to the uppercased localized "Visita
                    ' medica" label supplies the period in months.
                    If actAnamLav.esami(k) = CStr(systemDB.get_VociLingua(4061, "Visita medica")).ToUpper Then
                        perFormula = actAnamLav.periodi(k)
                        Exit For
                    End If
                Next
            End If
            ' A period of 12 on a visit in month M gives a deadline in month M+12; with no period
            ' the deadline stays equal to the visit date.
            If perFormula <> 0 Then
                scadenza = DateAdd(DateInterval.Month, perFormula, actVisita.data)
            End If
            ' A separately scheduled next-check date for the medical visit, used only when it
            ' parses as a date.
            scadAccertamento = archivioDB.GetAttributo("L_scadenzaProxAccertamento", actVisita.codLav, #1/1/1900#, actVisita.data, CStr(systemDB.get_VociLingua(4061, "Visita medica")), 0)
            If IsDate(scadAccertamento) Then
                ' With no period-based deadline the scheduled date is taken as is; otherwise the
                ' earlier of the two wins, e.g. a period giving M+12 and a scheduled date in M+6
                ' yields M+6.
                If scadenza = actVisita.data Then
                    scadenza = CDate(scadAccertamento)
                ElseIf CDate(scadAccertamento) < scadenza Then
                    scadenza = CDate(scadAccertamento)
                End If
            End If
            ' A deadline still equal to the visit date means none was found, so nothing is
            ' printed; a scheduled date equal to the visit date is likewise suppressed.
            If scadenza <> actVisita.data Then
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                ' Spacer row, then the sentence with the deadline in short date format in ore(1).
                actStampa.elencoRighe.Add(actRiga)
                testo = CStr(systemDB.get_VociLingua(4256, "Da sottoporre a nuova visita entro")) & " " & scadenza.ToShortDateString & "."
                ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(testo, 145)
                actStampa.elencoRighe.Add(actRiga)
            End If

            riempiTab_Visita_Righe_J = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_J = -1
        End Try
    End Function

    ' -- Tabella Riguardante il giudizio alla visita --
    Private Function riempiTab_Visita_Righe_K(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        ' Prints the judgement found near the visit: its first two parts when filled, then the
        ' third part in parentheses.
        Dim actRiga As New Record_Stampa_Det
        Dim actGiudizio As New Record_Lav_Giudizi
        Dim datadal, datamin As Date
        Dim testata As String = ""
        Dim stringa1 As String = ""
        Dim testoRiga As String = ""
        Dim rec As Integer = 0
        Dim stringaArr() As String

        Try
            ' First search window runs from the visit date to seven days after it.
            datadal = DateAdd(DateInterval.Day, 7, actVisita.data)
            datamin = actVisita.data
            testata = archivioDB.GetAttributo("L_codUltimoGiudizio", actVisita.codLav, datadal, datamin, "", 0)
            ' A non-numeric answer or "0" both mean no judgement was found in the window.
            If IsNumeric(testata) And testata <> "0" Then
                rec = CInt(testata)
                actGiudizio = archivioDB.Table_LavGiudizi_Get(rec, False)
            Else
                ' Fallback window widens to 30 days before through 60 days after the visit date.
                datadal = DateAdd(DateInterval.Day, 60, actVisita.data)
                datamin = DateAdd(DateInterval.Day, -30, actVisita.data)
                testata = archivioDB.GetAttributo("L_codUltimoGiudizio", actVisita.codLav, datadal, datamin, "", 0)
                If IsNumeric(testata) And testata <> "0" Then
                    rec = CInt(testata)
                    actGiudizio = archivioDB.Table_LavGiudizi_Get(rec, False)
                Else
                    actGiudizio.Reset(False)
                End If
            End If
            ' A judgement dated 1/1/1900 is treated as absent and prints nothing.
            If actGiudizio.data <> #1/1/1900# Then
                stringaArr = actGiudizio.GiudizioRI
                ' Parts 0 and 1 are printed only when neither empty nor "@@@@@".
                stringa1 = stringaArr(0)
                If stringa1 <> "" And stringa1 <> "@@@@@" Then
                    While stringa1 <> ""
                        ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                        DividiRighe(stringa1, testoRiga, 145)
                        actRiga.Reset(True)
                        actRiga.gruppo = numGruppo
                        numRiga = numRiga + 1
                        actRiga.riga = numRiga
                        actRiga.ore(1) = Left(testoRiga, 145)
                        actStampa.elencoRighe.Add(actRiga)
                    End While
                End If
                stringa1 = stringaArr(1)
                If stringa1 <> "" And stringa1 <> "@@@@@" Then
                    While stringa1 <> ""
                        ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                        DividiRighe(stringa1, testoRiga, 145)
                        actRiga.Reset(True)
                        actRiga.gruppo = numGruppo
                        numRiga = numRiga + 1
                        actRiga.riga = numRiga
                        actRiga.ore(1) = Left(testoRiga, 145)
                        actStampa.elencoRighe.Add(actRiga)
                    End While
                End If
                ' Part 2 is always printed inside parentheses, so an empty value still produces a
                ' "()" row.
                stringa1 = "(" & stringaArr(2) & ")"
                While stringa1 <> ""
                    ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                    DividiRighe(stringa1, testoRiga, 145)
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(1) = Left(testoRiga, 145)
                    actStampa.elencoRighe.Add(actRiga)
                End While
            End If

            riempiTab_Visita_Righe_K = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_K = -1
        End Try
    End Function

    ' -- Tabella Riguardante il giudizio precedente --
    Private Function riempiTab_Visita_Righe_L(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        ' Prints every judgement returned for a range that ends at the visit date, in ascending
        ' order, three text parts each plus a fourth in parentheses.
        Dim actRiga As New Record_Stampa_Det
        Dim datadal, datamin As Date
        Dim valRec As String = ""
        Dim stringa1 As String = ""
        Dim testoRiga As String = ""
        Dim rec As Integer = 0
        Dim actVisPrec As New Record_Lav_Visite
        Dim elenco As New List(Of Integer)
        Dim codGiudizio As Integer
        Dim actGiudizio As Record_Lav_Giudizi
        Dim stringaArr() As String

        Try
            ' Default bounds: the range start is one year after the visit date, and the
            ' first-visit lookup uses the day after the visit.
            datadal = DateAdd(DateInterval.Year, 1, actVisita.data)
            datamin = DateAdd(DateInterval.Day, 1, actVisita.data)
            ' When a first visit is found, the range instead starts one day before that visit's
            ' date, so judgements issued on that day are included.
            valRec = archivioDB.GetAttributo("L_codPrimaVisita", actVisita.codLav, #1/1/1900#, datamin, "", 0)
            If IsNumeric(valRec) And valRec <> "0" Then
                rec = CInt(valRec)
                actVisPrec = archivioDB.Table_LavVisite_Get(rec, True)
                datadal = DateAdd(DateInterval.Day, -1, actVisPrec.data)
            End If

            ' "Crescente" asks for the judgements in ascending order, so the oldest is printed
            ' first.
            elenco = archivioDB.GetElencoCodici("ElencoGiudiziLavoratore", actVisita.codLav, datadal, actVisita.data, "Crescente", False)
            For Each codGiudizio In elenco
                ' Each code is loaded into a fresh record; a judgement dated 1/1/1900 is skipped.
                actGiudizio = New Record_Lav_Giudizi
                actGiudizio = archivioDB.Table_LavGiudizi_Get(codGiudizio, False)
                If actGiudizio.data <> #1/1/1900# Then
                    ' Parts 0, 1 and 2 of GiudizioMans are printed only when neither empty nor
                    ' "@@@@@", each wrapped at 145 characters.
                    stringaArr = actGiudizio.GiudizioMans
                    stringa1 = stringaArr(0)
                    If stringa1 <> "" And stringa1 <> "@@@@@" Then
                        While stringa1 <> ""
                            ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                            DividiRighe(stringa1, testoRiga, 145)
                            actRiga.Reset(True)
                            actRiga.gruppo = numGruppo
                            numRiga = numRiga + 1
                            actRiga.riga = numRiga
                            actRiga.ore(1) = Left(testoRiga, 145)
                            actStampa.elencoRighe.Add(actRiga)
                        End While
                    End If
                    stringa1 = stringaArr(1)
                    If stringa1 <> "" And stringa1 <> "@@@@@" Then
                        While stringa1 <> ""
                            ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                            DividiRighe(stringa1, testoRiga, 145)
                            actRiga.Reset(True)
                            actRiga.gruppo = numGruppo
                            numRiga = numRiga + 1
                            actRiga.riga = numRiga
                            actRiga.ore(1) = Left(testoRiga, 145)
                            actStampa.elencoRighe.Add(actRiga)
                        End While
                    End If
                    stringa1 = stringaArr(2)
                    If stringa1 <> "" And stringa1 <> "@@@@@" Then
                        While stringa1 <> ""
                            ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                            DividiRighe(stringa1, testoRiga, 145)
                            actRiga.Reset(True)
                            actRiga.gruppo = numGruppo
                            numRiga = numRiga + 1
                            actRiga.riga = numRiga
                            actRiga.ore(1) = Left(testoRiga, 145)
                            actStampa.elencoRighe.Add(actRiga)
                        End While
                    End If
                    ' Part 3 is always printed in parentheses, yielding "()" when it is empty.
                    stringa1 = "(" & stringaArr(3) & ")"
                    While stringa1 <> ""
                        ' INIZIALIZZO LA RIGA CON ATTRIBUTI GENERICI 
                        DividiRighe(stringa1, testoRiga, 145)
                        actRiga.Reset(True)
                        actRiga.gruppo = numGruppo
                        numRiga = numRiga + 1
                        actRiga.riga = numRiga
                        actRiga.ore(1) = Left(testoRiga, 145)
                        actStampa.elencoRighe.Add(actRiga)
                    End While
                End If
            Next

            ' Success even when the list was empty and no rows were added.
            riempiTab_Visita_Righe_L = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_L = -1
        End Try
    End Function


#End Region

End Module
