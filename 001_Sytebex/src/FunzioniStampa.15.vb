' Builds the detail rows of the health-record printout for one visit, section by section: the job
' record with its risk exposures and radiation category, the radiation dose figures, the other job
' periods, and family history. Each function appends Record_Stampa_Det rows to
' actStampa.elencoRighe. Every row is stamped with the caller's numGruppo and with a numRiga that
' the function increments by reference, so the caller's counter keeps running across sections in
' whatever order it calls them. Text goes into the indexed ore columns, with labels looked up
' through systemDB.get_VociLingua and data read through archivioDB. Each function returns 1 on
' success, or -1 after ExceptionMessage reports an exception.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Collections.Generic
Imports System.Math
Imports GestioneDB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module FunzioniStampa


    ''' <summary>
    ''' Emits rows for the job record whose key GetAttributo returns for "L_maxLav" at the visit
    ''' date. The rows are: an optional company/department row when isCartellaSanitariaNew is set,
    ''' the job description, a risk table when tipoRischio is 2 to 4, the other-employer line, and a
    ''' radiation block when tipoRischio is below 4. For example, tipoRischio = 3 yields both the
    ''' risk table and the radiation block, while 4 yields only the risk table.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_A(ByRef actStampa As Record_Stampa_Tes, _
                                          ByRef numRiga As Integer, ByRef numGruppo As Integer, _
                                          ByVal actVisita As Record_Lav_Visite, ByVal isCartellaSan As Boolean, ByVal isCartellaSanitariaNew As Boolean) As Integer
        ' ****************************************************************
        ' *** Funzione richiamata da "riempi_tab_Visite_SanitariaNew"
        ' *** per riempire l'anagrafica del Lavoratore nel replot
        ' *** (Previsto per la Cartella Sanitaria, non per le Visite 626)
        ' ****************************************************************
        Dim rigaDoc As New Record_Stampa_Det

        Dim risultato As Integer
        ' Starts as a new record and is then either replaced by the database record or reset, so
        ' the field reads below have a record to work on in both branches.
        Dim RecLavoratore As New Record_Lav_AnamLav
        Dim contRischi As Integer
        Dim stringa As String = ""
        Dim stringaOut As String = ""
        Dim gg As String = Nothing
        ' Holds the numeric key read from the attribute text, passed to Table_LavAnamLav_Get.
        Dim Codrischio As Integer = 0

        Try
            ' ===============================================
            ' *** Tracciato Record di Replot
            ' ===============================================
            gg = archivioDB.GetAttributo("L_maxLav", actVisita.codLav, actVisita.data, #1/1/1900#, "", 0)
            ' A missing or non-numeric attribute means there is no record to load. Reset(False) on
            ' the fresh record lets the sections below print with its reset values instead of
            ' failing.
            If IsNumeric(gg) Then
                Codrischio = CInt(gg)
                ' A numeric text too large for Integer makes CInt throw, and the Catch below turns
                ' that into a -1 result.
                RecLavoratore = archivioDB.Table_LavAnamLav_Get(Codrischio, False)
            Else
                RecLavoratore.Reset(False)
            End If
            ' ******************************************************
            ' *** identificazione del replot su azienda e reparto
            ' ******************************************************
            If isCartellaSanitariaNew Then
                ' Each row starts with Reset(True) on the one rigaDoc, then takes numGruppo and
                ' the next numRiga before its columns are filled. The same pattern repeats for
                ' every row in this module.
                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                ' The label goes in column 6 and the value in column 5. Appending "" turns a
                ' Nothing result into an empty string, and Left caps the text at 100 characters.
                rigaDoc.ore(6) = Left(systemDB.get_VociLingua(5270, "Azienda/Reparto") & "", 100)
                ' A non-zero company code is resolved to a name through the "D_nomeDittaReparto"
                ' attribute. Code 0 falls back to the free text in descrDitta.
                If RecLavoratore.codDitta <> 0 Then
                    stringa = archivioDB.GetAttributo("D_nomeDittaReparto", RecLavoratore.codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                Else
                    stringa = RecLavoratore.descrDitta
                End If
                rigaDoc.ore(5) = Left(stringa & "", 100)
                actStampa.elencoRighe.Add(rigaDoc)
            End If
            ' ******************************************************
            ' *** identificazione del replot sulle mansioni
            ' ******************************************************
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            rigaDoc.ore(2) = Left(systemDB.get_VociLingua(4356, "Destinazione lavorativa - Mansioni") & "", 100)
            ' The job description comes from the loaded record, or from the reset record when no
            ' key was found.
            rigaDoc.ore(5) = Left(RecLavoratore.mansione, 100)
            actStampa.elencoRighe.Add(rigaDoc)
            ' ******************************************************
            ' *** linea di spaziatura
            ' ******************************************************
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            ' A row with only the group and the number set prints as a blank spacer line.
            actStampa.elencoRighe.Add(rigaDoc)
            ' *** identificazione del replot sui rischi
            If actVisita.tipoRischio > 1 And actVisita.tipoRischio < 5 Then
                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                ' The 626/94 wording is used for the older health-record layout or for visits
                ' dated on or before DataMinimaVisite81(). A visit dated one day after that limit,
                ' with isCartellaSan False, gets the 81/2008 wording.
                If isCartellaSan Or actVisita.data <= DataMinimaVisite81() Then
                    stringa = systemDB.get_VociLingua(5395, "Esp. ai fattori di rischio 626/94")
                Else
                    stringa = systemDB.get_VociLingua(5312, "Esp. ai fattori di rischio 81/2008")
                End If
                rigaDoc.ore(0) = Left(stringa & "", 100)
                actStampa.elencoRighe.Add(rigaDoc)

                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                ' These are column headings in columns 2 and 3. The data rows below put the risk
                ' name and its assessment in columns 4 and 5.
                rigaDoc.ore(2) = Left(systemDB.get_VociLingua(3659, "Rischio") & "", 100)
                rigaDoc.ore(3) = Left(systemDB.get_VociLingua(5664, "Valutazione dell'esposizione") & "", 100)
                actStampa.elencoRighe.Add(rigaDoc)

                ' The counter runs from 1 while elencoRischi is read from index 0 through
                ' contRischi - 1. With no risks the loop body is skipped, but the heading and the
                ' trailing spacer are still printed.
                For contRischi = 1 To RecLavoratore.elencoRischi.Count
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = Left(RecLavoratore.elencoRischi.Item(contRischi - 1).rischio, 100)
                    rigaDoc.ore(5) = Left(RecLavoratore.elencoRischi.Item(contRischi - 1).stima, 100)
                    actStampa.elencoRighe.Add(rigaDoc)
                Next contRischi
                ' *** linea di spaziatura
                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                actStampa.elencoRighe.Add(rigaDoc)
            End If
            ' ******************************************************
            ' *** identificazione del replot su esposizione altro datore di lavoro
            ' ******************************************************
            If RecLavoratore.altraExp = "S" Then
                stringaOut = systemDB.get_VociLingua(5736, "Contemporanea esposizione presso altri datori di lavoro o attività professionale autonoma") & ":   " & systemDB.get_VociLingua(4304, "SI")
            Else
                stringaOut = systemDB.get_VociLingua(5736, "Contemporanea esposizione presso altri datori di lavoro o attività professionale autonoma") & ":   " & systemDB.get_VociLingua(4303, "NO")
            End If
            ' DividiRighe is called until stringaOut is empty, so the loop ends only because each
            ' call takes a piece off stringaOut and returns it in stringa. Each piece becomes its
            ' own row in column 0, cut to 145 characters.
            Do Until stringaOut = ""
                DividiRighe(stringaOut, stringa, 145)
                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                rigaDoc.ore(0) = Left(stringa, 145)
                actStampa.elencoRighe.Add(rigaDoc)
            Loop
            ' *** linea di spaziatura
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            actStampa.elencoRighe.Add(rigaDoc)

            ' *** identificazione del replot sui rischi radioattivi
            If actVisita.tipoRischio < 4 Then
                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                rigaDoc.ore(0) = Left(systemDB.get_VociLingua(4359, "Rischi da Radiazioni Ionizzanti"), 100)
                actStampa.elencoRighe.Add(rigaDoc)
                ' The first element of actVisita.ri picks the wording: "0" gives external, "2"
                ' gives internal and external, and anything else, including empty, gives internal.
                If actVisita.ri(0) = "0" Then
                    stringa = systemDB.get_VociLingua(4360, "Irradiazione esterna")
                ElseIf actVisita.ri(0) = "2" Then
                    stringa = systemDB.get_VociLingua(4571, "Irradiazione interna ed esterna")
                Else
                    stringa = systemDB.get_VociLingua(4361, "Irradiazione interna")
                End If

                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                rigaDoc.ore(1) = Left(stringa, 100)
                actStampa.elencoRighe.Add(rigaDoc)

                ' *** Categoria Rischio 618/90
                stringa = systemDB.get_VociLingua(4362, "Cat.") & " "
                ' Category A is printed for tipoRischio 0 or 2, and B for every other value that
                ' reaches here (1, 3 or negative). For example, tipoRischio = 3 prints "Cat. B".
                If actVisita.tipoRischio = 0 Or actVisita.tipoRischio = 2 Then
                    stringa = stringa & "A"
                Else
                    stringa = stringa & "B"
                End If

                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                rigaDoc.ore(1) = Left(stringa, 100)
                actStampa.elencoRighe.Add(rigaDoc)
            End If

            risultato = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            ' Rows appended before the failure stay in elencoRighe, and numRiga keeps its advanced
            ' value. Only the return value signals the error to the caller.
            risultato = -1
        End Try

        Return risultato
    End Function

    ''' <summary>
    ''' Emits the dose rows from fixed elements of actVisita.ri: 19 for the period, 12 for the total
    ''' exposure dose, 13 for the hands, 14 and 15 for the label and value of another body part, 16
    ''' for the committed effective dose and 18 for the notes. Every row is emitted even when its
    ''' value is empty, except the notes row.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_B(ByRef actStampa As Record_Stampa_Tes, _
                                          ByRef numRiga As Integer, ByRef numGruppo As Integer, _
                                          ByVal actVisita As Record_Lav_Visite) As Integer
        ' ****************************************************************
        ' *** Funzione richiamata da "riempi_tab_Visite_SanitariaNew"
        ' *** per riempire la sezione Radiazioni del Lavoratore nel replot
        ' *** (Previsto per la Cartella Sanitaria, non per le Visite 626)
        ' ****************************************************************
        Dim rigaDoc As New Record_Stampa_Det
        Dim risultato As Integer
        Dim StringRadiazioni As String = ""

        Try
            ' ===============================================
            ' *** Tracciato Record di Replot
            ' ===============================================
            StringRadiazioni = actVisita.ri(19)
            ' The "@@@@@" marker is blanked before printing, so it never reaches the report. The
            ' same check is repeated for each element read below.
            If StringRadiazioni = "@@@@@" Then StringRadiazioni = ""
            ' *** identificazione del replot per il periodo
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            rigaDoc.ore(2) = Left(systemDB.get_VociLingua(5168, "Periodo") & "", 100) 'Periodo
            ' Period and note values go in column 23. The dose values below go in column 13,
            ' beside the "mSv" unit in column 12.
            rigaDoc.ore(23) = Left(StringRadiazioni, 100)
            actStampa.elencoRighe.Add(rigaDoc)
            ' ******************************************************
            ' *** identificazione del replot su dose per esposizione totale
            ' ******************************************************
            StringRadiazioni = actVisita.ri(12)
            If StringRadiazioni = "@@@@@" Then StringRadiazioni = ""
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            rigaDoc.ore(2) = Left(systemDB.get_VociLingua(4363, "Dose per esposizione totale") & "", 100)
            rigaDoc.ore(12) = Left(systemDB.get_VociLingua(4364, "mSv") & "", 100)
            rigaDoc.ore(13) = Left(StringRadiazioni, 100)
            actStampa.elencoRighe.Add(rigaDoc)
            ' ******************************************************
            ' *** identificazione del replot su dose a parti del corpo
            ' ******************************************************
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            rigaDoc.ore(2) = Left(systemDB.get_VociLingua(4369, "Dose a parti del corpo") & "", 100)
            actStampa.elencoRighe.Add(rigaDoc)
            ' ******************************************************
            ' *** identificazione del replot su mani
            ' ******************************************************
            StringRadiazioni = actVisita.ri(13)
            If StringRadiazioni = "@@@@@" Then StringRadiazioni = ""
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            rigaDoc.ore(4) = Left(systemDB.get_VociLingua(4370, "mani") & "", 100)
            rigaDoc.ore(12) = Left(systemDB.get_VociLingua(4364, "mSv") & "", 100)
            rigaDoc.ore(13) = Left(StringRadiazioni, 100)
            actStampa.elencoRighe.Add(rigaDoc)
            ' ******************************************************
            ' *** identificazione del replot su altre parti
            ' ******************************************************
            StringRadiazioni = actVisita.ri(14)
            If StringRadiazioni = "@@@@@" Then StringRadiazioni = ""
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            ' In this row, column 4 holds the text of element 14 instead of a fixed label, and the
            ' value comes from element 15, so both elements share one row.
            rigaDoc.ore(4) = Left(StringRadiazioni, 100)
            rigaDoc.ore(12) = Left(systemDB.get_VociLingua(4364, "mSv") & "", 100)
            ' StringRadiazioni is reused for element 15 only after element 14 has already been
            ' written to column 4, so the order of these lines matters.
            StringRadiazioni = actVisita.ri(15)
            If StringRadiazioni = "@@@@@" Then StringRadiazioni = ""
            rigaDoc.ore(13) = Left(StringRadiazioni, 100)
            actStampa.elencoRighe.Add(rigaDoc)
            ' ******************************************************
            ' *** identificazione del replot su dose efficace impegnata
            ' ******************************************************
            StringRadiazioni = actVisita.ri(16)
            If StringRadiazioni = "@@@@@" Then StringRadiazioni = ""
            rigaDoc.Reset(True)
            rigaDoc.gruppo = numGruppo
            numRiga += 1
            rigaDoc.riga = numRiga
            rigaDoc.ore(2) = Left(systemDB.get_VociLingua(4371, "Dose efficace impegnata") & "", 100)
            rigaDoc.ore(12) = Left(systemDB.get_VociLingua(4364, "mSv") & "", 100)
            rigaDoc.ore(13) = Left(StringRadiazioni, 100)
            actStampa.elencoRighe.Add(rigaDoc)
            '' ******************************************************
            '' *** identificazione del replot sulle note
            '' ******************************************************
            StringRadiazioni = actVisita.ri(18)
            If StringRadiazioni = "@@@@@" Then StringRadiazioni = ""
            ' The notes row is skipped when element 18 is empty or held the marker, so numRiga
            ' then advances by one less than when notes exist.
            If StringRadiazioni <> "" Then
                rigaDoc.Reset(True)
                rigaDoc.gruppo = numGruppo
                numRiga += 1
                rigaDoc.riga = numRiga
                rigaDoc.ore(2) = Left(systemDB.get_VociLingua(5169, "Note") & "", 100) 'Note
                rigaDoc.ore(23) = Left(StringRadiazioni, 100)
                actStampa.elencoRighe.Add(rigaDoc)
            End If
            '' ******************************************************
            risultato = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            risultato = -1
        End Try

        Return risultato
    End Function

    ''' <summary>
    ''' Lists every job record of the worker at the visit date except the one
    ''' riempiTab_Visita_Righe_A prints, which is found here through the same "L_maxLav" query. Each
    ''' listed record gives dates, company/department, description, employment type, hours and a
    ''' spacer: six rows, plus a heading and one row per risk when it has risks. A record with 2
    ''' risks therefore adds 9 rows.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_C(ByRef actStampa As Record_Stampa_Tes, _
                                         ByRef numRiga As Integer, ByRef numGruppo As Integer, _
                                         ByVal actVisita As Record_Lav_Visite) As Integer
        ' ****************************************************************
        ' *** Funzione richiamata da "riempi_tab_Visite_SanitariaNew"
        ' *** per riempire l'anagrafica lavorativa nel replot
        ' *** (Previsto per la Cartella Sanitaria, non per le Visite 626)
        ' ****************************************************************
        Dim rigaDoc As New Record_Stampa_Det

        Dim risultato As Integer
        Dim RecLavoratore As New Record_Lav_AnamLav
        Dim contRischi As Integer
        Dim stringa As String = ""
        Dim codDitta As Integer = 0
        Dim gg As String = Nothing
        ' Holds the code to skip. It stays 0 when the attribute is not numeric, and then only a
        ' listed code of 0 is skipped.
        Dim codMansione As Integer = 0

        Dim anamLavArray As New List(Of Integer)
        Try
            ' ===============================================
            ' *** Tracciato Record di Replot
            ' ===============================================
            gg = archivioDB.GetAttributo("L_maxLav", actVisita.codLav, actVisita.data, #1/1/1900#, "", 0)
            If IsNumeric(gg) Then codMansione = CInt(gg)
            ' The order of the list returned by GetElencoCodici sets the print order of the job
            ' periods.
            anamLavArray = archivioDB.GetElencoCodici("ElencoMansioniLavoratore", actVisita.codLav, actVisita.data, #1/1/1900#, "", False)
            For Each valK As Integer In anamLavArray
                ' Skipping codMansione avoids printing the record again, since
                ' riempiTab_Visita_Righe_A loads its key from the same attribute call with the
                ' same arguments.
                If Not valK = codMansione Then
                    RecLavoratore = archivioDB.Table_LavAnamLav_Get(valK, False)
                    ' *** identificazione del replot sulle mansioni
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    ' The "Dal" and "Al" labels go in columns 6 and 8, and their dates in columns
                    ' 11 and 13.
                    rigaDoc.ore(6) = Left(systemDB.get_VociLingua(4034, "Dal") & "", 100)
                    ' #1/1/1900# is treated as no date. The label is still printed, but the date
                    ' column stays empty.
                    If RecLavoratore.inizio <> #1/1/1900# Then
                        rigaDoc.ore(11) = Left(RecLavoratore.inizio.ToShortDateString & "", 100)
                    End If
                    rigaDoc.ore(8) = Left(systemDB.get_VociLingua(4035, "Al") & "", 100)
                    If RecLavoratore.fine <> #1/1/1900# Then
                        rigaDoc.ore(13) = Left(RecLavoratore.fine.ToShortDateString & "", 100)
                    End If
                    actStampa.elencoRighe.Add(rigaDoc)
                    ' *** identificazione del replot sull'azienda / reparto
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(6) = Left(systemDB.get_VociLingua(4036, "Azienda/Reparto") & "", 100)
                    codDitta = RecLavoratore.codDitta
                    ' Company code 0 falls back to the stored free text, as in
                    ' riempiTab_Visita_Righe_A. Here the value goes to column 23 instead of column
                    ' 5.
                    If codDitta = 0 Then
                        stringa = RecLavoratore.descrDitta
                    Else
                        stringa = archivioDB.GetAttributo("D_nomeDittaReparto", codDitta, #1/1/1900#, #1/1/1900#, "", 0)
                    End If
                    rigaDoc.ore(23) = Left(stringa & "", 100)
                    actStampa.elencoRighe.Add(rigaDoc)
                    ' *** identificazione del replot sulla descrizione
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(6) = Left(systemDB.get_VociLingua(4037, "Descrizione professione") & "", 100)
                    rigaDoc.ore(23) = Left(RecLavoratore.mansione & "", 100)
                    actStampa.elencoRighe.Add(rigaDoc)
                    ' *** identificazione del replot sulla tipologia di impiego
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(6) = Left(systemDB.get_VociLingua(5488, "Rapporto di lavoro") & "", 100)
                    ' Codes of 0 or less print "n.d.". Positive codes are translated through the
                    ' "Contratto" list.
                    If RecLavoratore.codContratto > 0 Then
                        stringa = systemDB.get_VociLinguaElenco("Contratto", RecLavoratore.codContratto)
                    Else
                        stringa = "n.d."
                    End If
                    rigaDoc.ore(23) = Left(stringa, 100)
                    actStampa.elencoRighe.Add(rigaDoc)
                    '' *** identificazione del replot sull'orario
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(6) = Left(systemDB.get_VociLingua(5499, "Orario") & "", 100)
                    ' The same rule applies to hours: a positive code is looked up in the "Orario"
                    ' list, and 0 or less prints "n.d.".
                    If RecLavoratore.codOrario > 0 Then
                        stringa = systemDB.get_VociLinguaElenco("Orario", RecLavoratore.codOrario)
                    Else
                        stringa = "n.d."
                    End If
                    rigaDoc.ore(23) = Left(stringa, 100)
                    actStampa.elencoRighe.Add(rigaDoc)
                    ' Unlike riempiTab_Visita_Righe_A, this heading is printed only when the
                    ' record has risks. It always uses the 81/2008 wording, whatever the visit
                    ' date.
                    If RecLavoratore.elencoRischi.Count > 0 Then
                        ' *** identificazione del replot sei rischi
                        rigaDoc.Reset(True)
                        rigaDoc.gruppo = numGruppo
                        numRiga += 1
                        rigaDoc.riga = numRiga
                        rigaDoc.ore(2) = Left(systemDB.get_VociLingua(5312, "Esp. ai fattori di rischio 81/2008") & "", 100) 'Esp. ai rischi d.lgs 81_2008
                        rigaDoc.ore(3) = Left(systemDB.get_VociLingua(5664, "Valutazione dell'esposizione") & "", 100)
                        actStampa.elencoRighe.Add(rigaDoc)

                        ' The risk rows use the same columns 4 and 5 and the same 1-based counter
                        ' over the 0-based list as riempiTab_Visita_Righe_A.
                        For contRischi = 1 To RecLavoratore.elencoRischi.Count
                            rigaDoc.Reset(True)
                            rigaDoc.gruppo = numGruppo
                            numRiga += 1
                            rigaDoc.riga = numRiga
                            rigaDoc.ore(4) = Left(RecLavoratore.elencoRischi.Item(contRischi - 1).rischio, 100)
                            rigaDoc.ore(5) = Left(RecLavoratore.elencoRischi.Item(contRischi - 1).stima, 100)
                            actStampa.elencoRighe.Add(rigaDoc)
                        Next contRischi
                    End If

                    ' *** linea di spaziatura
                    rigaDoc.Reset(True)
                    ' One spacer closes each listed record, keeping consecutive job periods
                    ' visually apart.
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    actStampa.elencoRighe.Add(rigaDoc)
                End If
            Next
            ' Still returns 1 when the list is empty or holds only the skipped code; in that case
            ' no rows are added and numRiga is unchanged.
            risultato = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            risultato = -1
        End Try

        Return risultato
    End Function


    ''' <summary>
    ''' Prints family-history rows from the record whose key comes from the "L_maxAnamFam"
    ''' attribute, but only when that record's eredopatie is "S". Otherwise it prints the default
    ''' text from GetDefaultNDN("ANAM", 5), split into lines. For father and mother it writes a
    ''' pathology row (plus a second row when patologia2 is set) and a death row. It then applies
    ''' the same pathology pattern to each of the four collateral relatives that has a name.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_D(ByRef actStampa As Record_Stampa_Tes, _
                                          ByRef numRiga As Integer, ByRef numGruppo As Integer, _
                                          ByVal actVisita As Record_Lav_Visite) As Integer
        ' ****************************************************************
        ' *** Funzione richiamata da "riempi_tab_Visite_SanitariaNew"
        ' *** per riempire l'anagrafica familiare nel replot
        ' *** (Previsto per la Cartella Sanitaria, non per le Visite 626)
        ' ****************************************************************
        Dim rigaDoc As New Record_Stampa_Det

        Dim risultato As Integer
        Dim RecFamiliare As New Record_Lav_AnamFam
        Dim stringa As String = ""
        Dim stringaOut As String = ""
        Dim gg As String = Nothing
        Dim Codrischio As Integer = 0

        Try
            ' ===============================================
            ' *** Tracciato Record di Replot
            ' ===============================================
            gg = archivioDB.GetAttributo("L_maxAnamFam", actVisita.codLav, #1/1/1900#, #1/1/1900#, "", 0)
            ' A non-numeric attribute and the value "0" both mean there is no family record, which
            ' leaves stringa empty.
            If IsNumeric(gg) And gg <> "0" Then
                Codrischio = CInt(gg)
                RecFamiliare = archivioDB.Table_LavAnamFam_Get(Codrischio, False)
                If RecFamiliare.eredopatie = "S" Then
                    ' stringa serves only as a flag here: any non-empty value selects the detailed
                    ' branch below. It is overwritten later with the relatives' names.
                    stringa = "XXX"
                End If
            End If
            ' A loaded record whose eredopatie is not "S" also falls through to the default text,
            ' exactly as if there were no record.
            If stringa <> "" Then
                '  Evidensio la presenza di dati fra le patologie, decessi
                '  sia su familiare conosciuto che incognito
                If RecFamiliare.padre_patologia1 <> "" Or _
                    RecFamiliare.padre_patologia2 <> "" Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    ' These columns are not passed through Left, unlike the other sections, so the
                    ' family texts are not capped at 100 characters.
                    rigaDoc.ore(4) = systemDB.get_VociLingua(4239, "Padre") & " " & systemDB.get_VociLingua(4551, "affetto da") '"affetto da" 
                    rigaDoc.ore(5) = RecFamiliare.padre_patologia1
                    actStampa.elencoRighe.Add(rigaDoc)
                    If RecFamiliare.padre_patologia2 <> "" Then
                        rigaDoc.Reset(True)
                        rigaDoc.gruppo = numGruppo
                        numRiga += 1
                        rigaDoc.riga = numRiga
                        ' Continuation rows leave column 4 empty, so the second pathology sits
                        ' under the first.
                        rigaDoc.ore(4) = ""
                        rigaDoc.ore(5) = RecFamiliare.padre_patologia2
                        actStampa.elencoRighe.Add(rigaDoc)
                    End If
                End If

                ' The death row is printed when either the cause is set or the age is non-zero.
                ' With an age of 72 and no cause, it shows the age and then the "causa:" label
                ' with nothing after it.
                If RecFamiliare.padre_causaDecesso <> "" Or _
                    RecFamiliare.padre_etaDecesso <> 0 Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = systemDB.get_VociLingua(4239, "Padre") & " " & systemDB.get_VociLingua(4242, "deceduto a") & " " & RecFamiliare.padre_etaDecesso.ToString & " " & systemDB.get_VociLingua(4226, "anni") 'deceduto a anni
                    rigaDoc.ore(5) = systemDB.get_VociLingua(4243, "causa:") & " " & RecFamiliare.padre_causaDecesso
                    actStampa.elencoRighe.Add(rigaDoc)
                End If

                If RecFamiliare.madre_patologia1 <> "" Or _
                    RecFamiliare.madre_patologia2 <> "" Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = systemDB.get_VociLingua(4240, "Madre") & " " & systemDB.get_VociLingua(4549, "affetta da") '"affetta da" 
                    rigaDoc.ore(5) = RecFamiliare.madre_patologia1
                    actStampa.elencoRighe.Add(rigaDoc)
                    If RecFamiliare.madre_patologia2 <> "" Then
                        rigaDoc.Reset(True)
                        rigaDoc.gruppo = numGruppo
                        numRiga += 1
                        rigaDoc.riga = numRiga
                        rigaDoc.ore(4) = ""
                        rigaDoc.ore(5) = RecFamiliare.madre_patologia2
                        actStampa.elencoRighe.Add(rigaDoc)
                    End If
                End If

                If RecFamiliare.madre_causaDecesso <> "" Or _
                    RecFamiliare.madre_etaDecesso <> 0 Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = systemDB.get_VociLingua(4240, "Madre") & " " & systemDB.get_VociLingua(4550, "deceduta a") & " " & RecFamiliare.madre_etaDecesso.ToString & " " & systemDB.get_VociLingua(4226, "anni") 'deceduta a anni
                    rigaDoc.ore(5) = systemDB.get_VociLingua(4243, "causa:") & " " & RecFamiliare.madre_causaDecesso
                    actStampa.elencoRighe.Add(rigaDoc)
                End If

                ' Each collateral relative is shown only when its name field is set. The name
                ' itself opens the label in column 4, followed by the shared "affetto/a da"
                ' wording.
                stringa = RecFamiliare.collaterale1
                If stringa <> "" Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = stringa & " " & systemDB.get_VociLingua(4241, "affetto/a da") '"affetto/a da" 
                    rigaDoc.ore(5) = RecFamiliare.collaterale1_patologia1
                    actStampa.elencoRighe.Add(rigaDoc)
                    If RecFamiliare.collaterale1_patologia2 <> "" Then
                        rigaDoc.Reset(True)
                        rigaDoc.gruppo = numGruppo
                        numRiga += 1
                        rigaDoc.riga = numRiga
                        rigaDoc.ore(4) = ""
                        rigaDoc.ore(5) = RecFamiliare.collaterale1_patologia2
                        actStampa.elencoRighe.Add(rigaDoc)
                    End If
                End If

                stringa = RecFamiliare.collaterale2
                If stringa <> "" Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = stringa & " " & systemDB.get_VociLingua(4241, "affetto/a da") '"affetto/a da"
                    rigaDoc.ore(5) = RecFamiliare.collaterale2_patologia1
                    actStampa.elencoRighe.Add(rigaDoc)
                    If RecFamiliare.collaterale2_patologia2 <> "" Then
                        rigaDoc.Reset(True)
                        rigaDoc.gruppo = numGruppo
                        numRiga += 1
                        rigaDoc.riga = numRiga
                        rigaDoc.ore(4) = ""
                        rigaDoc.ore(5) = RecFamiliare.collaterale2_patologia2
                        actStampa.elencoRighe.Add(rigaDoc)
                    End If
                End If

                stringa = RecFamiliare.collaterale3
                If stringa <> "" Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = stringa & " " & systemDB.get_VociLingua(4241, "affetto/a da") '"affetto/a da" 
                    rigaDoc.ore(5) = RecFamiliare.collaterale3_patologia1
                    actStampa.elencoRighe.Add(rigaDoc)
                    If RecFamiliare.collaterale3_patologia2 <> "" Then
                        rigaDoc.Reset(True)
                        rigaDoc.gruppo = numGruppo
                        numRiga += 1
                        rigaDoc.riga = numRiga
                        rigaDoc.ore(4) = ""
                        rigaDoc.ore(5) = RecFamiliare.collaterale3_patologia2
                        actStampa.elencoRighe.Add(rigaDoc)
                    End If
                End If

                stringa = RecFamiliare.collaterale4
                If stringa <> "" Then
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(4) = stringa & " " & systemDB.get_VociLingua(4241, "affetto/a da") '"affetto/a da" 
                    rigaDoc.ore(5) = RecFamiliare.collaterale4_patologia1
                    actStampa.elencoRighe.Add(rigaDoc)
                    If RecFamiliare.collaterale4_patologia2 <> "" Then
                        rigaDoc.Reset(True)
                        rigaDoc.gruppo = numGruppo
                        numRiga += 1
                        rigaDoc.riga = numRiga
                        rigaDoc.ore(4) = ""
                        rigaDoc.ore(5) = RecFamiliare.collaterale4_patologia2
                        actStampa.elencoRighe.Add(rigaDoc)
                    End If
                End If
            Else
                ' With no qualifying record, DividiRighe splits the default text into pieces that
                ' are written to column 1, cut to 145 characters, one row per piece. The loop runs
                ' until gg1 is empty, so it relies on each call shortening gg1.
                Dim gg1 As String = GetDefaultNDN("ANAM", 5)
                Do Until gg1 = ""
                    DividiRighe(gg1, stringaOut, 145)
                    rigaDoc.Reset(True)
                    rigaDoc.gruppo = numGruppo
                    numRiga += 1
                    rigaDoc.riga = numRiga
                    rigaDoc.ore(1) = Left(stringaOut, 145)
                    actStampa.elencoRighe.Add(rigaDoc)
                Loop

            End If

            risultato = 1
        Catch ex As Exception
            ' As in the other sections, rows already appended stay in the list and only the -1
            ' return signals the failure.
            ExceptionMessage(ex)
            risultato = -1
        End Try

        Return risultato
    End Function

End Module
