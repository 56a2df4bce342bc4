' Builds the anamnesis section of a visit printout as detail rows. Each function reads one kind of
' worker history from archivioDB, turns it into labelled text through systemDB.VociLingua, and
' appends rows to actStampa.elencoRighe. All three share one calling contract: numRiga is passed
' by reference and incremented once per added row, so calling them one after another on the same
' variables gives one continuous numbering, while numGruppo only tags the rows. Long text is cut
' by DividiRighe into pieces of at most 145 characters and written one piece per row in column 1,
' with headings in column 0. Each returns 1 on success, or -1 after reporting the exception
' through ExceptionMessage; rows added before the exception stay in the list.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module FunzioniStampa

#Region "Funzioni di compattazione dei dati della stampa"
    ''' <summary>
    ''' Writes the physiological anamnesis as wrapped free text. The record key comes from the
    ''' worker attribute L_maxAnamFis. When it is numeric and not "0", the record is loaded and its
    ''' filled fields are joined as "label value" pieces separated by "; ". Otherwise the default
    ''' text GetDefaultNDN("ANAM", 3) is printed instead. A loaded record whose fields are all empty
    ''' or zero produces no row at all.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_E(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        Dim actRiga As New Record_Stampa_Det
        Dim anamFis As New Record_Lav_AnamFis
        Dim rigaDocumento As String
        Dim tmp As String
        Dim parte As String
        Dim idAnamFis As String
        Dim anamOsteGenerale As String
        Dim codDiario As Integer
        Dim risultato As Integer
        Dim sesso As String

        idAnamFis = ""
        parte = ""
        tmp = ""
        rigaDocumento = ""
        anamOsteGenerale = ""
        ' Sex defaults to "M", so the female-only block below runs only when the L_sesso attribute
        ' is read and equals "F".
        sesso = "M"
        codDiario = 0
        Try
            ' Recupera anamnesi fisiologica lavoratore dalla tabella Attributi
            idAnamFis = archivioDB.GetAttributo("L_maxAnamFis", actVisita.codLav, #1/1/1900#, #1/1/1900#, "", 0)

            ' A numeric string too large for Integer passes IsNumeric but makes CInt throw. The
            ' exception is caught below and the function returns -1 without adding rows.
            If IsNumeric(idAnamFis) And idAnamFis <> "0" Then
                ' Recupera i dati dell'anamnesi associata al lavoratore
                codDiario = CInt(idAnamFis)
                anamFis = archivioDB.Table_LavAnamFis_Get(codDiario, False)
                sesso = archivioDB.GetAttributo("L_sesso", actVisita.codLav, #1/1/1900#, #1/1/1900#, "", 0)

                ' Scrive anamnesi fisiologica in formato testuale
                parte = anamFis.parto
                ' Each field is added only when non-empty, and the "; " separator only when text
                ' already exists, so the joined line never starts with a separator. Example: parto
                ' empty and sviluppo "regolare" give "Sviluppo psico-fisico infantile regolare"
                ' with the default label.
                If parte <> "" Then
                    rigaDocumento &= systemDB.VociLingua(4230, "Nato/a con parto") & " " & parte
                End If
                parte = anamFis.sviluppo
                If parte <> "" Then
                    If rigaDocumento <> "" Then
                        rigaDocumento &= "; "
                    End If
                    rigaDocumento &= systemDB.VociLingua(4231, "Sviluppo psico-fisico infantile") & " " & parte
                End If
                parte = anamFis.scolarita
                If parte <> "" Then
                    If rigaDocumento <> "" Then
                        rigaDocumento &= "; "
                    End If
                    rigaDocumento &= systemDB.VociLingua(4232, "Scolarità") & " " & parte
                End If
                ' The code is upper-cased before comparison. "N" means not served and "E" means
                ' exempt. Any other non-empty value, such as "s" becoming "S", is printed as
                ' served.
                parte = anamFis.servMilit.ToUpper
                If parte <> "" Then
                    If parte = "N" Then
                        parte = systemDB.VociLingua(4234, "Servizio militare non assolto")
                    ElseIf parte = "E" Then
                        parte = systemDB.VociLingua(4235, "Servizio militare: esonerato")
                    Else
                        parte = systemDB.VociLingua(4233, "Servizio militare assolto")
                    End If
                    If rigaDocumento <> "" Then
                        rigaDocumento &= "; "
                    End If
                    rigaDocumento &= parte
                End If
                If sesso = "F" Then
                    ' Numeric fields are compared as text after ToString, so a zero value is left
                    ' out and any other number is printed as it is.
                    parte = anamFis.menarca.ToString
                    If parte <> "0" Then
                        If rigaDocumento <> "" Then
                            rigaDocumento &= "; "
                        End If
                        rigaDocumento &= systemDB.VociLingua(3277, "Età del Menarca [Anni]") & " " & parte
                    End If
                    parte = anamFis.ciclo
                    If parte <> "" Then
                        If rigaDocumento <> "" Then
                            rigaDocumento &= "; "
                        End If
                        rigaDocumento &= systemDB.VociLingua(3278, "Ciclo Mestruale") & " " & parte
                    End If
                    parte = anamFis.dismenorrea
                    If parte <> "" Then
                        If rigaDocumento <> "" Then
                            rigaDocumento &= "; "
                        End If
                        rigaDocumento &= systemDB.VociLingua(3279, "Dismenorrea [S/N]") & " " & parte
                    End If
                    ' The four obstetric counts are first gathered in anamOsteGenerale and then
                    ' appended under one label. Example: 2 term births, no other counts and 2
                    ' living children give "Anamnesi Ostetrica Paziente Parti a termine 2; Figli
                    ' viventi 2" with the default labels.
                    parte = anamFis.anamOstetrica1.ToString
                    If parte <> "0" Then
                        anamOsteGenerale &= systemDB.VociLingua(3291, "Parti a termine") & " " & parte
                    End If
                    parte = anamFis.anamOstetrica2.ToString
                    If parte <> "0" Then
                        If anamOsteGenerale <> "" Then
                            anamOsteGenerale &= "; "
                        End If
                        anamOsteGenerale &= systemDB.VociLingua(3292, "Parti pretermine") & " " & parte
                    End If
                    parte = anamFis.anamOstetrica3.ToString
                    If parte <> "0" Then
                        If anamOsteGenerale <> "" Then
                            anamOsteGenerale &= "; "
                        End If
                        anamOsteGenerale &= systemDB.VociLingua(3293, "Aborti spontanei") & " " & parte
                    End If
                    parte = anamFis.anamOstetrica4.ToString
                    If parte <> "0" Then
                        If anamOsteGenerale <> "" Then
                            anamOsteGenerale &= "; "
                        End If
                        anamOsteGenerale &= systemDB.VociLingua(3294, "Figli viventi") & " " & parte
                    End If
                    If anamOsteGenerale <> "" Then
                        If rigaDocumento <> "" Then
                            rigaDocumento &= "; "
                        End If
                        rigaDocumento &= systemDB.VociLingua(3281, "Anamnesi Ostetrica Paziente") & " " & anamOsteGenerale
                    End If
                    parte = anamFis.menop_tipo
                    If parte <> "" Then
                        If rigaDocumento <> "" Then
                            rigaDocumento &= "; "
                        End If
                        rigaDocumento &= systemDB.VociLingua(3282, "Menopausa") & " " & parte
                    End If
                    parte = anamFis.menop_anni.ToString
                    If parte <> "0" Then
                        If rigaDocumento <> "" Then
                            rigaDocumento &= "; "
                        End If
                        rigaDocumento &= systemDB.VociLingua(3283, "Età della Menopausa [Anni]") & " " & parte
                    End If
                    parte = anamFis.menop_disturbi
                    If parte <> "" Then
                        If rigaDocumento <> "" Then
                            rigaDocumento &= "; "
                        End If
                        rigaDocumento &= systemDB.VociLingua(3284, "Disturbi in Menopausa") & " " & parte
                    End If
                End If
                ' Hands the assembled text to the shared wrapping loop below. The loop runs the
                ' same way whichever branch produced the text.
                parte = rigaDocumento
            Else
                parte = GetDefaultNDN("ANAM", 3)
            End If

            ' The loop ends only once DividiRighe has emptied parte. Each pass takes the next
            ' piece into tmp and writes it as a new row with the next row number, and Left caps
            ' the stored column at 145 characters.
            While parte <> ""
                DividiRighe(parte, tmp, 145)
                ' The same actRiga variable is reset before every row so that no value from the
                ' previous row carries over.
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(tmp, 145)
                actStampa.elencoRighe.Add(actRiga)
            End While

            risultato = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            risultato = -1
        End Try
        Return risultato
    End Function

    ''' <summary>
    ''' Writes the remote pathological anamnesis as a small table, followed by the chronic-therapy
    ''' list. Pathology codes come from GetElencoCodici for the worker and visit date. A record is
    ''' printed only if none of its set dates lies after the visit, and a heading row precedes the
    ''' first printed one. If no record is printed, the default text GetDefaultNDN("ANAM", 4) is
    ''' written instead. The therapy section is written in every case.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_F(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        Dim actRiga As New Record_Stampa_Det
        Dim elenco As New List(Of Integer)
        Dim patologico As Boolean
        Dim elencoTerapie As New List(Of String)
        Dim anamPatRem As New Record_Lav_AnamPatRem
        Dim etaInAtto As String = ""
        Dim actCodice As Integer
        Dim cortesiaSI As Boolean
        Dim tmp As String
        Dim risultato As Integer

        tmp = ""
        ' cortesiaSI stays True until the first printed pathology. It triggers the one-time
        ' heading row, and if it is still True at the end it selects the default text.
        cortesiaSI = True

        Try
            ' Recupera anamnesi patologico remota lavoratore dalla tabella Attributi
            elenco = archivioDB.GetElencoCodici("ElencoAnamPatRemLavoratore", actVisita.codLav, actVisita.data, #1/1/1900#, "", False)
            ' An empty code list skips the table entirely, leaving cortesiaSI True so that the
            ' default text is written below.
            If elenco.Count > 0 Then
                For Each actCodice In elenco
                    ' Recupera i dati di ciascuna anamnesi associata al lavoratore
                    anamPatRem = archivioDB.Table_LavAnamPatRem_Get(actCodice, False)

                    ' Verifica se l'elemento corrente deve comparire in stampa
                    patologico = True
                    ' 1/1/1900 is the unset value for these dates and is ignored. Any set date
                    ' later than the visit date excludes the record; for example, a pathology
                    ' diagnosed after the visit is not shown on that visit's printout.
                    If anamPatRem.dataDiagnosi <> #1/1/1900# Then
                        If anamPatRem.dataDiagnosi > actVisita.data Then patologico = False
                    End If
                    If anamPatRem.dataComunicazione <> #1/1/1900# Then
                        If anamPatRem.dataComunicazione > actVisita.data Then patologico = False
                    End If
                    If anamPatRem.dataInizio <> #1/1/1900# Then
                        If anamPatRem.dataInizio > actVisita.data Then patologico = False
                    End If

                    ' Scrive riga corrente
                    If patologico Then
                        ' The heading labels go in columns 2, 8 and 9, each cut to 100 characters,
                        ' and the flag is cleared so the heading appears once per call.
                        If cortesiaSI Then
                            ' Se prima riga di 'COMPROMISSIONE PATOLOGICA ANTECEDENTE' scrive intestazione
                            actRiga.Reset(True)
                            actRiga.gruppo = numGruppo
                            numRiga = numRiga + 1
                            actRiga.riga = numRiga
                            actRiga.ore(2) = Left(systemDB.VociLingua(4041, "Patologia"), 100)
                            actRiga.ore(8) = Left(systemDB.VociLingua(4042, "Età patologia"), 100)
                            actRiga.ore(9) = Left(systemDB.VociLingua(4573, "In atto / Comp. rischi prof."), 100)
                            actStampa.elencoRighe.Add(actRiga)
                            cortesiaSI = False
                        End If

                        ' Therapies are collected in record order while the pathologies are
                        ' printed, and are written later under their own heading. Empty text and
                        ' the "@@@@@" placeholder are skipped; identical texts coming from two
                        ' pathologies are both kept.
                        If (anamPatRem.terapia2 <> "") And (anamPatRem.terapia2 <> "@@@@@") Then
                            elencoTerapie.Add(anamPatRem.terapia2)
                        End If

                        actRiga.Reset(True)
                        actRiga.gruppo = numGruppo
                        numRiga = numRiga + 1
                        actRiga.riga = numRiga
                        ' A pathology row uses column 4 for the name, column 12 for the onset age
                        ' and column 13 for the two flags. Onset ages of 0 and -99 are treated as
                        ' unset and leave column 12 blank.
                        actRiga.ore(4) = Left(anamPatRem.patologia, 100)
                        If (anamPatRem.etaInizio <> 0) And (anamPatRem.etaInizio <> -99) Then actRiga.ore(12) = Left(anamPatRem.etaInizio.ToString, 100)
                        ' Builds the "in atto / compatibile" value as two S/N letters, and any
                        ' value other than "S" prints as N. Example: inAtto "S" with compatibile
                        ' empty gives "S / N".
                        If anamPatRem.inAtto = "S" Then etaInAtto = "S / " Else etaInAtto = "N / "
                        If anamPatRem.compatibile = "S" Then etaInAtto &= "S" Else etaInAtto &= "N"
                        actRiga.ore(13) = Left(etaInAtto, 100)
                        actStampa.elencoRighe.Add(actRiga)

                        ' A set communication date adds one extra row under the pathology, with
                        ' its label in column 2 and the date in short format in column 12.
                        If anamPatRem.dataComunicazione <> #1/1/1900# Then
                            actRiga.Reset(True)
                            actRiga.gruppo = numGruppo
                            numRiga = numRiga + 1
                            actRiga.riga = numRiga
                            actRiga.ore(2) = Left(systemDB.VociLingua(9999, "Data comunicazione al Medico"), 100)
                            actRiga.ore(12) = Left(anamPatRem.dataComunicazione.ToShortDateString, 100)
                            actStampa.elencoRighe.Add(actRiga)
                        End If
                    End If
                Next
            End If

            ' etaInAtto is reused here to hold the default text while it is wrapped into rows of
            ' at most 145 characters.
            If cortesiaSI Then
                ' Se non è comparso alcun elemento patologico remoto indica in corrispondenza della numero di riga 4
                ' la frase di cortesia 'Non ha patologie degne di rilievo.'
                etaInAtto = GetDefaultNDN("ANAM", 4)

                While etaInAtto <> ""
                    DividiRighe(etaInAtto, tmp, 145)
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(1) = Left(tmp, 145)
                    actStampa.elencoRighe.Add(actRiga)
                End While
            End If

            ' Scrive le terapie croniche seguendo l'ordine di prima comparsa del farmaco
            ' scritto nella TEXT3 delle varie patologie croniche
            actRiga.Reset(True)
            ' The "Terapie croniche" heading row is added in every case. Below it come the
            ' collected therapies, one per row cut to 100 characters, or a single line saying
            ' there are none.
            actRiga.gruppo = numGruppo
            numRiga = numRiga + 1
            actRiga.riga = numRiga
            actRiga.ore(0) = Left(systemDB.VociLingua(5321, "Terapie croniche"), 100)
            actStampa.elencoRighe.Add(actRiga)
            If elencoTerapie.Count > 0 Then
                For Each terapia As String In elencoTerapie
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(1) = Left(terapia, 100)
                    actStampa.elencoRighe.Add(actRiga)
                Next
            Else
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(systemDB.VociLingua(4044, "Il paziente non ha terapie croniche in corso."), 100)
                actStampa.elencoRighe.Add(actRiga)
            End If

            risultato = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            risultato = -1
        End Try
        Return risultato
    End Function

    ''' <summary>
    ''' Writes the anamnesis questions recorded on the visit itself, then the symptom list and the
    ''' extra notes. Eleven items are turned into sentences and joined with "; " into one text
    ''' wrapped at 145 characters. String fields holding "@@@@@" are treated as unanswered, and
    ''' numeric fields holding -99 as unknown. Symptoms and notes are written only when present,
    ''' each under its own heading row in column 0.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_G(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, actVisita As Record_Lav_Visite) As Integer
        Dim actRiga As New Record_Stampa_Det
        Dim testo As String = ""
        Dim sintomi As String = ""
        Dim altriSintomi As String = ""
        Dim parte As String = ""
        Dim rigaDit As String = ""
        Dim i As Integer
        Dim j As Integer
        Dim risultato As Integer

        Try
            ' Scrive domande anamnestiche
            For i = 1 To 11
                rigaDit = ""
                Select Case i
                    Case 1
                        ' Impostazione alvo
                        If actVisita.alvo <> "@@@@@" Then
                            rigaDit = systemDB.VociLingua(4208, "Alvo:") & " " & actVisita.alvo
                        End If
                    Case 2
                        ' Impostazione diuresi
                        If actVisita.diuresi <> "@@@@@" Then
                            rigaDit = systemDB.VociLingua(4209, "Diuresi:") & " " & actVisita.diuresi
                        End If
                    Case 3
                        ' Impostazione insonnia
                        If actVisita.insonnia = "S" Then
                            rigaDit = systemDB.VociLingua(4210, "Soffre di insonnia")
                        Else
                            rigaDit = systemDB.VociLingua(4211, "Non soffre di insonnia")
                        End If
                    Case 4
                        ' Impostazione ipnoinducenti
                        If actVisita.ipnotici = "S" Then
                            rigaDit = systemDB.VociLingua(4212, "Fa uso di ipnoinducenti")
                        Else
                            rigaDit = systemDB.VociLingua(4213, "Non fa uso di ipnoinducenti")
                        End If
                    Case 5
                        ' Impostazione dieta
                        If actVisita.dieta <> "@@@@@" Then
                            rigaDit = systemDB.VociLingua(4228, "Dieta:") & " " & actVisita.dieta
                        End If
                    Case 6
                        ' Impostazione caffè
                        If (actVisita.caffe = 0) Or (actVisita.caffe = -99) Then
                            rigaDit = systemDB.VociLingua(4214, "Non beve caffè")
                        Else
                            rigaDit = systemDB.VociLingua(4215, "Beve") & " " & actVisita.caffe.ToString & " " & systemDB.VociLingua(4216, "caffè") & " " & systemDB.VociLingua(4221, "al giorno")
                        End If
                    Case 7
                        ' Impostazione alcolici
                        If (actVisita.alcolici = "@@@@@") Or (actVisita.alcolici = "") Or (actVisita.alcolici.ToUpper = "ASTEMIO") Then
                            rigaDit = systemDB.VociLingua(4218, "Non beve vino")
                        Else
                            rigaDit = systemDB.VociLingua(4215, "Beve") & " " & actVisita.alcolici
                        End If
                    Case 8
                        ' Impostazione superalcolici
                        If (actVisita.superalcol <> "N") And (actVisita.superalcol <> "") And (actVisita.superalcol <> "@@@@@") Then
                            rigaDit = systemDB.VociLingua(4219, "Beve superalcolici")
                        Else
                            rigaDit = systemDB.VociLingua(4220, "Non beve superalcolici")
                        End If
                    Case 9
                        ' Impostazione consumo di tabacco
                        If actVisita.fumo = "S" Then
                            rigaDit = systemDB.VociLingua(4223, "Fuma")
                            If actVisita.fumo_numSigG <> -99 Then
                                rigaDit &= " " & actVisita.fumo_numSigG.ToString & " " & systemDB.VociLingua(4224, "sigarette") _
                                    & " " & systemDB.VociLingua(4221, "al giorno")
                            End If
                            If actVisita.fumo_anni <> -99 Then
                                rigaDit &= " " & systemDB.VociLingua(4225, "da") & " " & actVisita.fumo_anni.ToString _
                                    & " " & systemDB.VociLingua(4226, "anni")
                            End If
                        ElseIf actVisita.fumo = "E" Then
                            rigaDit = systemDB.VociLingua(4227, "Ex fumatore/trice")
                            ' The "dal" part is added only when fumo_anniEx is known, so a former
                            ' smoker with -99 prints just the bare label.
                            If actVisita.fumo_anniEx <> -99 Then
                                rigaDit &= " " & systemDB.VociLingua(4558, "dal") & " " & actVisita.fumo_anniEx.ToString
                            End If
                        ElseIf actVisita.fumo = "X" Then
                            rigaDit = systemDB.VociLingua(9999, "Fuma sigaretta elettronica")
                        Else
                            rigaDit = systemDB.VociLingua(4222, "Non fuma")
                        End If
                    Case 10
                        ' Impostazione ipertensione
                        If actVisita.ipertensione = "S" Then
                            rigaDit = systemDB.VociLingua(9999, "Soffre di ipertensione")
                        Else
                            rigaDit = systemDB.VociLingua(9999, "Non soffre di ipertensione")
                        End If
                    Case 11
                        ' Impostazione terapia anti ipertensione
                        If actVisita.terapiaIpertensione = "S" Then
                            rigaDit = systemDB.VociLingua(9999, "Sottoposto a terapia anti-ipertensione")
                        Else
                            rigaDit = systemDB.VociLingua(9999, "Non sottoposto a terapia anti-ipertensione")
                        End If
                End Select

                ' Sentences are joined with "; " only between non-empty pieces, so the text never
                ' begins with a separator.
                If rigaDit <> "" Then
                    If testo <> "" Then testo &= "; "
                    testo &= rigaDit
                End If
            Next

            ' Scrive testo parametri non numerici seguendo una formattazione simile a quella utilizzata per l'anamnesi
            While testo <> ""
                ' The loop ends only once DividiRighe has emptied testo, and each piece it returns
                ' in parte becomes one row in column 1.
                DividiRighe(testo, parte, 145)
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(1) = Left(parte, 145)
                actStampa.elencoRighe.Add(actRiga)
            End While

            ' Impostazione sintomi
            For j = 0 To 9
                ' Ten symptom slots, indexes 0 to 9, are read in order, and slots holding "@@@@@"
                ' are skipped. A slot whose sintomo_comp flag is "S" gets the note on
                ' compatibility with occupational risks in brackets.
                If actVisita.sintomo(j) <> "@@@@@" Then
                    If sintomi <> "" Then sintomi &= "; "
                    sintomi &= actVisita.sintomo(j)
                    If actVisita.sintomo_comp(j) = "S" Then
                        sintomi &= " (" & systemDB.VociLingua(4572, "compatibile con i rischi professionali") & ")"
                    End If
                End If
            Next
            ' Scrive sintomi
            If sintomi <> "" Then
                ' The heading row is written just before the wrapped symptom text, and only when
                ' at least one symptom was collected.
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(0) = Left(systemDB.VociLingua(4382, "Sintomi"), 100)
                actStampa.elencoRighe.Add(actRiga)
                While sintomi <> ""
                    DividiRighe(sintomi, parte, 145)
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(1) = Left(parte, 145)
                    actStampa.elencoRighe.Add(actRiga)
                End While
            End If

            ' Impostazione eventuali sintomi aggiuntivi
            If actVisita.altriSintomi <> "@@@@@" Then altriSintomi = actVisita.altriSintomi

            ' Scrive eventuali sintomi aggiuntivi
            If altriSintomi <> "" Then
                ' altriSintomi receives the visit value only when it is not the placeholder. An
                ' empty value likewise writes neither the heading nor any text.
                actRiga.Reset(True)
                actRiga.gruppo = numGruppo
                numRiga = numRiga + 1
                actRiga.riga = numRiga
                actRiga.ore(0) = Left(systemDB.VociLingua(5158, "Raccordo anamnestico/Note"), 100)
                actStampa.elencoRighe.Add(actRiga)
                While altriSintomi <> ""
                    DividiRighe(altriSintomi, parte, 145)
                    actRiga.Reset(True)
                    actRiga.gruppo = numGruppo
                    numRiga = numRiga + 1
                    actRiga.riga = numRiga
                    actRiga.ore(1) = Left(parte, 145)
                    actStampa.elencoRighe.Add(actRiga)
                End While
            End If

            ' Success is reported only after the question text, the symptoms and the notes have
            ' all been added.
            risultato = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            risultato = -1
        End Try
        Return risultato
    End Function

#End Region

End Module
