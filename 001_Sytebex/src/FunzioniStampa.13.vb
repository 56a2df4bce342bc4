' Builds the detail rows for three printouts: a letter to a company listing its workers' last
' fitness judgments, a sheet of the company's job roles with their risks and exam protocol, and
' the print of one visit. Each function writes three header lines and an optional flag into the
' header record. It then appends rows one by one: it resets one shared row object, gives it the
' next line number and adds it to the header's row list. The functions return 1 on success and -1
' on failure, and any exception is shown through FunzioniGen.ExceptionMessage before returning.
Option Strict On

Imports CrystalDecisions.CrystalReports.Engine
Imports GestioneDB
Imports System.Collections.Generic


Partial Module FunzioniStampa

#Region "Lavoratore Print"
    ''' <summary>
    ''' Fills actStampa for the letter to company codiceDitta. The rows are a blank gap, the
    ''' recipient block, today's date, an introductory sentence, then one block per worker. It
    ''' returns -1 when the company is not found, when the user cancels from the progress bar, or
    ''' when an exception occurs. In the cancel and exception cases, rows already added stay in
    ''' actStampa.elencoRighe.
    ''' </summary>
    Private Function riempiTab_GiudiziDitta(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes _
                                            , ByVal codiceDitta As Integer) As Integer
        Dim actRigaStampa As New FunzioniLoc.Record_Stampa_Det
        Dim actDitta As New Record_Ditte
        Dim testoIntestazioneDitta() As String
        Dim listaCodiceLavoratori As New List(Of Integer)
        ' Running line number; each added row takes the incremented value, so rows are numbered 1,
        ' 2, 3 and so on in the order they are added.
        Dim contRighe As Integer = 0
        ' Never assigned, so it keeps the Integer default of 0 and every row here gets group 0.
        Dim gruppo As Integer
        Dim rigaTesto As String
        Dim testoAppoggio As String = ""
        Dim numMaxLavoratori As Integer = 0

        Try
            actDitta = archivioDB.Table_Ditte_Get(codiceDitta, True)
            ' A returned record with code 0 is read as "company not found". The function leaves
            ' before touching actStampa, so the header stays unfilled.
            If actDitta.codice = 0 Then

                Return -1
            End If

            'righe di intestazione
            testoIntestazioneDitta = GetIntestazione(TipoStampa.elencoGiudizi)
            With actStampa
                ' The three header lines from GetIntestazione go into text slots 20 to 22, each
                ' cut to at most 100 characters.
                .testo(20) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(0), 100)
                .testo(21) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(1), 100)
                .testo(22) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(2), 100)
            End With

            ' When the system parameter SysBloccaDataStampa is "S", slot 11 is marked with "X" for
            ' the report to read.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            ' Two empty rows put space before the recipient block.
            For blocco As Integer = 1 To 2
                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe

                actStampa.elencoRighe.Add(actRigaStampa)
            Next

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            ' The recipient block (greeting, company name, address, city, phone) is written in
            ' column ore(5), each piece cut to 100 characters.
            actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(systemDB.VociLingua(5297, "Spett.le Azienda"), 100)
            actStampa.elencoRighe.Add(actRigaStampa)

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            rigaTesto = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
            actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(rigaTesto, 100)
            actStampa.elencoRighe.Add(actRigaStampa)

            ' "@@@@@" is handled like an empty address, so in either case no address row is
            ' printed.
            If actDitta.s_indirizzo <> "@@@@@" And actDitta.s_indirizzo <> "" Then
                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(actDitta.s_indirizzo, 100)
                actStampa.elencoRighe.Add(actRigaStampa)
            End If

            ' Builds the city line from postcode, town and province, skipping any part equal to
            ' "@@@@@". For example, "20100", "Milano" and "MI" give "20100 Milano (MI)". An empty
            ' postcode is not skipped, so the line then starts with a space.
            rigaTesto = ""
            If actDitta.s_cap <> "@@@@@" Then
                rigaTesto &= actDitta.s_cap
            End If
            If actDitta.s_comune <> "@@@@@" Then
                rigaTesto &= " " & actDitta.s_comune
            End If
            If actDitta.s_provincia <> "@@@@@" Then
                rigaTesto &= " (" & actDitta.s_provincia & ")"
            End If
            ' The row is added only if at least one part was appended.
            If rigaTesto <> "" Then
                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(rigaTesto, 100)
                actStampa.elencoRighe.Add(actRigaStampa)
            End If

            If actDitta.s_telefono <> "@@@@@" And actDitta.s_telefono <> "" Then
                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                rigaTesto = systemDB.VociLingua(5371, "tel.") & " " & actDitta.s_telefono
                actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(rigaTesto, 100)
                actStampa.elencoRighe.Add(actRigaStampa)
            End If

            For blocco As Integer = 1 To 2
                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                actStampa.elencoRighe.Add(actRigaStampa)
            Next

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            ' Today's date in short date format, in column ore(1).
            actRigaStampa.ore(1) = Now.Date.ToShortDateString
            actStampa.elencoRighe.Add(actRigaStampa)

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            actStampa.elencoRighe.Add(actRigaStampa)

            rigaTesto = systemDB.VociLingua(5298, "Si inviano giudizi di idoneità relativi alle visite mediche effettuate")
            rigaTesto &= " " & systemDB.VociLingua(5301, "ai Vostri lavoratori di seguito elencati")
            ' Wraps the introductory sentence at 145 characters, one row per piece. The loop ends
            ' only once DividiRighe has emptied rigaTesto, with each call leaving the next piece
            ' in testoAppoggio.
            Do While rigaTesto <> ""
                Call DividiRighe(rigaTesto, testoAppoggio, 145)

                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                actRigaStampa.ore(1) = Microsoft.VisualBasic.Left(testoAppoggio, 145)
                actStampa.elencoRighe.Add(actRigaStampa)
            Loop

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            actStampa.elencoRighe.Add(actRigaStampa)

            listaCodiceLavoratori = _
                archivioDB.GetElencoCodici("ElencoLavoratoriDitta", codiceDitta, #1/1/1900#, #1/1/1900#, "", True)

            'imposto la progress bar
            numMaxLavoratori = listaCodiceLavoratori.Count + 1
            ' The bar's maximum is the worker count plus one, and it is advanced once at the start
            ' of each worker.
            MainMenu.ProgressBar_Attiva(numMaxLavoratori, 1, True, "", True)

            For Each lavoratore As Integer In listaCodiceLavoratori
                Dim cognomiLav As String = ""
                Dim mansioneLav As String = ""
                Dim giudizioLav As String = ""
                Dim actGiudizio As New Record_Lav_Giudizi
                Dim codUlimoGiudizio As Integer = 0
                Dim camp As String = ""

                ' The bar is advanced before the cancel check. A cancel returns -1 with the
                ' earlier workers' rows already in the list.
                MainMenu.ProgressBar_Incrementa()
                'premuto annulla --> stop
                If MainMenu.ProgressBar_ButtonAnnullaClicked Then
                    Return -1
                End If

                ' Worker name and job role are read as attributes; the name goes in column ore(2),
                ' and the role, after a translated label, in ore(5).
                cognomiLav = archivioDB.GetAttributo("L_nome", lavoratore, #1/1/1900#, #1/1/1900#, "", 0)
                mansioneLav = archivioDB.GetAttributo("L_mansione", lavoratore, #1/1/1900#, #1/1/1900#, "", 0)

                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                actRigaStampa.ore(2) = Microsoft.VisualBasic.Left(cognomiLav, 100)
                actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(systemDB.VociLingua(5221, "Mansione") & ": " & mansioneLav, 100)
                actStampa.elencoRighe.Add(actRigaStampa)

                ' The code of the last judgment is stored as text. Only a numeric value greater
                ' than 0 leads to a lookup, so a worker without one gets only the name row and the
                ' trailing blank row.
                camp = archivioDB.GetAttributo("L_codUltimoGiudizio", lavoratore, #1/1/1900#, #1/1/1900#, "", 0)
                If IsNumeric(camp) Then
                    codUlimoGiudizio = CInt(camp)
                    If codUlimoGiudizio > 0 Then
                        actGiudizio = archivioDB.Table_LavGiudizi_Get(codUlimoGiudizio, False)
                        ' A judgment date of 1/1/1900 is taken as "no judgment found", and nothing
                        ' more is printed for this worker.
                        If actGiudizio.data <> #1/1/1900# Then
                            Dim giudMans() As String = actGiudizio.GiudizioMans
                            ' Element 4 of GiudizioMans is printed as the judgment line, cut to
                            ' 250 characters. Elements 1 and 2 follow, wrapped at 145 characters,
                            ' when they are not empty.
                            giudizioLav = giudMans(4)
                            actRigaStampa.Reset(True)
                            actRigaStampa.gruppo = gruppo
                            contRighe += 1
                            actRigaStampa.riga = contRighe
                            actRigaStampa.ore(1) = Microsoft.VisualBasic.Left(giudizioLav, 250)
                            actStampa.elencoRighe.Add(actRigaStampa)

                            ' Same wrapping loop as for the introduction; each piece of element 1
                            ' becomes its own row.
                            If giudMans(1) <> "" Then
                                rigaTesto = giudMans(1)
                                Do While rigaTesto <> ""
                                    Call DividiRighe(rigaTesto, testoAppoggio, 145)
                                    actRigaStampa.Reset(True)
                                    actRigaStampa.gruppo = gruppo
                                    contRighe += 1
                                    actRigaStampa.riga = contRighe
                                    actRigaStampa.ore(1) = Microsoft.VisualBasic.Left(testoAppoggio, 145)
                                    actStampa.elencoRighe.Add(actRigaStampa)
                                Loop
                            End If

                            ' Element 2 is wrapped into rows the same way, after element 1.
                            If giudMans(2) <> "" Then
                                rigaTesto = giudMans(2)
                                Do While rigaTesto <> ""
                                    Call DividiRighe(rigaTesto, testoAppoggio, 145)
                                    actRigaStampa.Reset(True)
                                    actRigaStampa.gruppo = gruppo
                                    contRighe += 1
                                    actRigaStampa.riga = contRighe
                                    actRigaStampa.ore(1) = Microsoft.VisualBasic.Left(testoAppoggio, 145)
                                    actStampa.elencoRighe.Add(actRigaStampa)
                                Loop
                            End If

                            ' A last row gives the judgment date, cut to 250 characters like the
                            ' judgment line.
                            actRigaStampa.Reset(True)
                            actRigaStampa.gruppo = gruppo
                            contRighe += 1
                            actRigaStampa.riga = contRighe
                            ' The date is a short date, the same way as the letter date.
                            rigaTesto = systemDB.VociLingua(9999, "Data ultimo giudizio") & ": " & actGiudizio.data.ToShortDateString
                            actRigaStampa.ore(1) = Microsoft.VisualBasic.Left(rigaTesto, 250)
                            actStampa.elencoRighe.Add(actRigaStampa)
                        End If
                    End If
                End If

                ' An empty row after every worker separates one worker's block from the next.
                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                actStampa.elencoRighe.Add(actRigaStampa)
            Next

            'return OK
            Return 1

        Catch ex As Exception
            ' Any failure while reading data or building rows ends here with -1, after the message
            ' is shown.
            Call FunzioniGen.ExceptionMessage(ex)

            Return -1
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Fills actStampa with the company name, a title and a legend, then one numbered block per job
    ''' role listing its risks and its exams with their periods. Unlike the letter, it does not
    ''' check that the company exists and shows no progress bar, so it cannot be cancelled. It
    ''' returns 1 or -1.
    ''' </summary>
    Private Function riempiTab_MansioniDitta(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes _
                                            , ByVal codiceDitta As Integer) As Integer
        Dim actRigaStampa As New FunzioniLoc.Record_Stampa_Det
        Dim testoIntestazioneDitta() As String
        Dim listaCodiceMansioni As New List(Of Integer)
        Dim contRighe As Integer = 0
        Dim gruppo As Integer
        Dim contMans As Integer = 0

        Try
            ' Job role codes for the company; the order of this list is the print order and sets
            ' the numbering.
            listaCodiceMansioni = _
                archivioDB.GetElencoCodici("ElencoMansioniDitta", codiceDitta, #1/1/1900#, #1/1/1900#, "", False)

            'righe di intestazione
            testoIntestazioneDitta = GetIntestazione(TipoStampa.elencoMansioni)
            With actStampa
                .testo(20) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(0), 100)
                .testo(21) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(1), 100)
                .testo(22) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(2), 100)
            End With

            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            ' The company name goes in column ore(23), next to the label in ore(10), both cut to
            ' 135 characters.
            Dim rigaTesto = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)
            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            actRigaStampa.ore(10) = Microsoft.VisualBasic.Left(systemDB.VociLingua(4423, "Ragione Sociale") & ":", 135)
            actRigaStampa.ore(23) = Microsoft.VisualBasic.Left(rigaTesto, 135)
            actStampa.elencoRighe.Add(actRigaStampa)

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            actStampa.elencoRighe.Add(actRigaStampa)

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            ' The section title is printed in upper case in column ore(0).
            actRigaStampa.ore(0) = Microsoft.VisualBasic.Left(systemDB.VociLingua(4582, "Profili di rischio e protocollo sanitario per mansione").ToUpper, 100)
            actStampa.elencoRighe.Add(actRigaStampa)

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            ' A legend explains the numbers printed after each exam: the period in months, where 0
            ' means the exam is left to the doctor's judgment. The whole legend is cut to 100
            ' characters.
            rigaTesto = systemDB.VociLingua(9999, "Periodicità accertamenti in mesi")
            rigaTesto &= "; [0] = " & systemDB.VociLingua(9999, "accertamento effettuato a discrezione del Medico Competente")
            actRigaStampa.ore(1) = Microsoft.VisualBasic.Left(rigaTesto, 100)
            actStampa.elencoRighe.Add(actRigaStampa)

            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            actStampa.elencoRighe.Add(actRigaStampa)

            ' An empty code list still gives the header, the legend and one trailing blank row,
            ' and returns 1.
            For Each codiceMansione As Integer In listaCodiceMansioni
                Dim codCampo As Integer = 0
                Dim primaVolta As Boolean = False
                Dim actMansioneDitta As Record_Ditte_Mansioni = archivioDB.Table_DitteMansioni_Get(codiceMansione, False)

                ' Job roles are numbered from 1 in print order. The number goes in ore(6) and the
                ' role name in ore(24).
                contMans += 1

                actRigaStampa.Reset(True)
                actRigaStampa.gruppo = gruppo
                contRighe += 1
                actRigaStampa.riga = contRighe
                rigaTesto = systemDB.VociLingua(4583, "Mansione") & ": " & contMans.ToString
                actRigaStampa.ore(6) = Microsoft.VisualBasic.Left(rigaTesto, 135)
                actRigaStampa.ore(24) = Microsoft.VisualBasic.Left(actMansioneDitta.mansione, 135)
                actStampa.elencoRighe.Add(actRigaStampa)

                'Rischi lavorativi
                If actMansioneDitta.elencoRischi.Count > 0 Then
                    ' primaVolta puts the "Rischi lavorativi" label in column ore(11) on the first
                    ' risk row only; the rows after it carry just the risk in ore(5).
                    primaVolta = True
                    For Each rischio As Record_Rischi In actMansioneDitta.elencoRischi
                        actRigaStampa.Reset(True)
                        actRigaStampa.gruppo = gruppo
                        contRighe += 1
                        actRigaStampa.riga = contRighe
                        If primaVolta Then
                            primaVolta = False
                            rigaTesto = systemDB.VociLingua(4585, "Rischi lavorativi") & ":"
                            actRigaStampa.ore(11) = Microsoft.VisualBasic.Left(rigaTesto, 135)
                        End If
                        actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(rischio.rischio, 135)
                        actStampa.elencoRighe.Add(actRigaStampa)
                    Next
                End If

                'Protocollo sanitario
                primaVolta = True
                ' The exam protocol has twelve slots, 0 to 11. Empty slots are skipped, and the
                ' "Protocollo" label appears only on the first exam printed.
                For indiceEsame As Integer = 0 To 11
                    If actMansioneDitta.esami(indiceEsame) <> "" Then
                        actRigaStampa.Reset(True)
                        actRigaStampa.gruppo = gruppo
                        contRighe += 1
                        actRigaStampa.riga = contRighe
                        If primaVolta Then
                            primaVolta = False
                            rigaTesto = systemDB.VociLingua(4586, "Protocollo esami e visite") & ":"
                            actRigaStampa.ore(11) = Microsoft.VisualBasic.Left(rigaTesto, 135)
                        End If
                        rigaTesto = actMansioneDitta.esami(indiceEsame)
                        ' A period of -99 means no period is shown. Otherwise it follows in
                        ' parentheses, for example an exam "Spirometria" with period 12 prints
                        ' "Spirometria (12)".
                        If actMansioneDitta.periodi(indiceEsame) <> -99 Then
                            rigaTesto &= " (" & actMansioneDitta.periodi(indiceEsame).ToString & ")"
                        End If
                        actRigaStampa.ore(5) = Microsoft.VisualBasic.Left(rigaTesto, 135)
                        actStampa.elencoRighe.Add(actRigaStampa)
                    End If
                Next
            Next

            ' One closing empty row is added after the last job role.
            actRigaStampa.Reset(True)
            actRigaStampa.gruppo = gruppo
            contRighe += 1
            actRigaStampa.riga = contRighe
            actStampa.elencoRighe.Add(actRigaStampa)

            'return OK
            Return 1

        Catch ex As Exception
            ' Any failure while reading data or building rows ends here with -1, after the message
            ' is shown.
            Call FunzioniGen.ExceptionMessage(ex)

            Return -1
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Writes the header slots and the date-lock flag, then hands the row building to
    ''' riempiTab_Visita_Righe.
    ''' </summary>
    Private Function riempiTab_Visita(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes _
                                            , ByVal codiceVisita As Integer) As Integer
        Dim testoIntestazioneDitta() As String
        Dim contRighe As Integer = 0
        Dim gruppo As Integer

        Try
            'righe di intestazione
            testoIntestazioneDitta = GetIntestazione(TipoStampa.lav_visita)
            With actStampa
                .testo(20) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(0), 100)
                .testo(21) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(1), 100)
                .testo(22) = Microsoft.VisualBasic.Left(testoIntestazioneDitta(2), 100)
            End With

            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            ' Rows start from line counter 0 and group 0, and the result of riempiTab_Visita_Righe
            ' is returned unchanged. An exception thrown inside it is caught below and turned into
            ' -1.
            Return riempiTab_Visita_Righe(actStampa, contRighe, gruppo, codiceVisita, True, "")

        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)

            Return -1
        End Try
    End Function


#End Region

End Module
