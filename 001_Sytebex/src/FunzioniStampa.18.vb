' Appends the printable detail rows for several sections of a worker's visit report to
' actStampa.elencoRighe, with one private function per section: the fitness statement and doctor's
' signature block, dotted space, injury history, radiation doses, notes, vaccinations and personal
' data. Each row is built the same way. The shared Record_Stampa_Det is reset, stamped with
' numGruppo, given the next value of the ByRef numRiga counter, filled in numbered ore slots and
' then added. Because numRiga carries over between calls, the order in which the caller invokes
' these functions fixes the row numbering. Each function returns 1 on success, or -1 after
' ExceptionMessage.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module FunzioniStampa
    ''' <summary>
    ''' Builds the closing block of the judgment section. When isCartellaSan is False it first
    ''' prints a wrapped statement. In both modes it then adds a row with no ore text, a signature
    ''' caption, two rows from the doctor's stamp, another empty row and a 50-dot line. With
    ''' isCartellaSan True that is exactly six rows; otherwise it is six plus however many wrapped
    ''' lines the statement needs.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_M(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite, Optional ByVal isCartellaSan As Boolean = False) As Integer
        'giudizio idoneita'
        Dim Rec_tmpStampa As New Record_Stampa_Det
        Dim wrk_Descrizione As String = ""
        Dim wrk_Data As String = ""
        Dim wrk_Timbro() As String
        Dim wrk_Visto As String = ""
        Try
            ' Builds a 50-character dotted line for the last row; the Left(…,100) applied there
            ' keeps all 50 dots.
            For k As Integer = 1 To 50
                wrk_Visto = wrk_Visto & "."
            Next
            ' The stamp is looked up by the user who last modified the visit. An empty value or
            ' the "@@@@@" marker, which this file treats as a missing value, sends the fixed key
            ' "xyz" instead, so both branches assign wrk_Timbro before the rows below index it.
            If actVisita.mod_user <> "" And actVisita.mod_user <> "@@@@@" Then
                wrk_Timbro = systemDB.GetTimbroMedico(actVisita.mod_user)
            Else
                wrk_Timbro = systemDB.GetTimbroMedico("xyz")
            End If

            If Not isCartellaSan Then
                ' Two text entries are joined with one space into a single string, which the loop
                ' below splits into lines.
                wrk_Descrizione = systemDB.VociLingua(5346, "Il giudizio di idoneità è stato trasmesso al datore di lavoro ed al lavoratore secondo le") & " " & systemDB.VociLingua(5347, "modalità concordate")
                ' The loop ends only once DividiRighe has emptied wrk_Descrizione. Each pass adds
                ' one row that holds the piece left in wrk_Data, cut to 145 characters in ore(1).
                Do While wrk_Descrizione <> ""
                    DividiRighe(wrk_Descrizione, wrk_Data, 145)
                    'inserimento in stampa
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga
                    Rec_tmpStampa.ore(1) = Left(wrk_Data, 145)
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                Loop
            End If

            'data e medico
            Rec_tmpStampa.Reset(True)
            ' This row sets no ore slot, so it carries only the group and the row number.
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'riga firma medico
            If isCartellaSan Then
                ' Only the caption text differs between the two modes: key 4057 when isCartellaSan
                ' is True and key 5822 otherwise. Both go in ore(3) and take one row.
                Rec_tmpStampa.Reset(True)
                Rec_tmpStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                Rec_tmpStampa.riga = numRiga
                Rec_tmpStampa.ore(3) = Left(systemDB.VociLingua(4057, "Il Medico Addetto alla Sorveglianza Medica"), 100)
                'inserisco nell'elenco
                actStampa.elencoRighe.Add(Rec_tmpStampa)
            Else
                Rec_tmpStampa.Reset(True)
                Rec_tmpStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                Rec_tmpStampa.riga = numRiga
                Rec_tmpStampa.ore(3) = Left(systemDB.VociLingua(5822, "Il Medico addetto alla sorveglianza sanitaria"), 100)
                'inserisco nell'elenco
                actStampa.elencoRighe.Add(Rec_tmpStampa)
            End If
            'nome medico
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            ' The first two entries of the array from GetTimbroMedico fill two consecutive rows in
            ' ore(5), each cut to 100 characters. The dotted line later goes in the same slot.
            Rec_tmpStampa.ore(5) = Left(wrk_Timbro(0), 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'scrittura timbro medico
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(5) = Left(wrk_Timbro(1), 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'riga vuota
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'riga per visto datore lavoro
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(5) = Left(wrk_Visto, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)

            ' This is reached only when every row was added without an exception, and numRiga has
            ' then advanced by the number of rows added.
            riempiTab_Visita_Righe_M = 1
        Catch ex As Exception
            ' Rows and counter increments made before the failure are not undone, so after a -1
            ' the caller's list and numRiga can hold part of this section. The same holds for
            ' every function below.
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_M = -1
        End Try
    End Function

    ''' <summary>
    ''' Adds ten rows, each holding a 200-dot line in ore(1), so on success numRiga always advances
    ''' by exactly 10.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_N(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite) As Integer
        'spazio per prescrizioni
        'E' GIA' CARICATO IN RITORNO DA RICHIAMO
        Dim Rec_tmpStampa As New Record_Stampa_Det
        Dim wrk_Spazio As String = ""
        Try
            ' The line has 200 dots, matched by the Left(…,200) below, so the full line is kept.
            For k As Integer = 1 To 200
                wrk_Spazio = wrk_Spazio & "."
            Next
            'inserisco nell'elenco
            For k As Integer = 1 To 10
                Rec_tmpStampa.Reset(True)
                Rec_tmpStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                Rec_tmpStampa.riga = numRiga
                Rec_tmpStampa.ore(1) = Left(wrk_Spazio, 200)
                'inserisco nell'elenco
                actStampa.elencoRighe.Add(Rec_tmpStampa)
            Next
            riempiTab_Visita_Righe_N = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_N = -1
        End Try
    End Function


    ''' <summary>
    ''' Lists the worker's injuries with two rows each. When none are found, it prints a default
    ''' text instead.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_O(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite) As Integer
        'anamnesi infortuni
        Dim Rec_tmpStampa As New Record_Stampa_Det
        Dim wrk_listaInfort As New List(Of Integer)
        Dim rec_infort As New Record_Lav_Infortuni
        Dim wrk_codInfort As Integer
        Dim wrk_Descrizione As String = ""
        Dim wrk_Data As String = ""
        Try
            ' The codes come from the "ElencoInfortuniLavoratore" list for this worker, with the
            ' visit date and 1/1/1900 as bounds. Each code is then loaded on its own with
            ' Table_LavInfortuni_Get.
            wrk_listaInfort = archivioDB.GetElencoCodici("ElencoInfortuniLavoratore", actVisita.codLav, actVisita.data, New DateTime(1900, 1, 1), "", False)
            If wrk_listaInfort.Count > 0 Then
                ' For n injuries this adds 2n rows. The first row of each pair holds the date and
                ' type, and the second holds the damage description.
                For Each wrk_codInfort In wrk_listaInfort
                    rec_infort = archivioDB.Table_LavInfortuni_Get(wrk_codInfort, False)
                    '### DATA APERTURA E TIPO ###
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga
                    ' Date and injury type share one row, in ore(10) and ore(23). The date is a
                    ' short date, and the type is followed by a colon.
                    Rec_tmpStampa.ore(10) = Left(rec_infort.data.ToShortDateString, 100)
                    ' The colon is added after the cut, so this slot can hold 101 characters.
                    Rec_tmpStampa.ore(23) = Left(rec_infort.tipo, 100) & ":"
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                    '### DESCRIZIONE ###
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga

                    ' The description is tipoDanno1 plus tipoDanno2 joined with one space, but
                    ' tipoDanno2 is added only when it is neither empty nor "@@@@@". For example,
                    ' "A" and "B" give "A B", while "A" and "@@@@@" give "A". The text is cut to
                    ' 100 characters with no wrapping, so a longer description loses its tail.
                    wrk_Descrizione = rec_infort.tipoDanno1
                    If rec_infort.tipoDanno2 <> "" And rec_infort.tipoDanno2 <> "@@@@@" Then
                        wrk_Descrizione = wrk_Descrizione & " " & rec_infort.tipoDanno2
                    End If
                    Rec_tmpStampa.ore(1) = Left(wrk_Descrizione, 100)
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                Next
            Else
                'descrizione nuovo danno default
                wrk_Descrizione = GetDefaultNDN("ANAM", 2)
                ' The default text from GetDefaultNDN("ANAM", 2) is wrapped at 145 characters like
                ' the statement in riempiTab_Visita_Righe_M. If it comes back empty, this branch
                ' adds no rows.
                Do While wrk_Descrizione <> ""
                    DividiRighe(wrk_Descrizione, wrk_Data, 145)
                    'inserimento in stampa
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga
                    Rec_tmpStampa.ore(1) = Left(wrk_Data, 145)
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                Loop
            End If
            riempiTab_Visita_Righe_O = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_O = -1
        End Try
    End Function

    ''' <summary>
    ''' Prints nine rows of radiation dose figures taken from actVisita.ri(1) to ri(8). Value rows
    ''' put a label in ore(2) or ore(4), the unit from key 4364 in ore(12) and the value in ore(13).
    ''' The "di cui:" row and the body-parts heading carry only a label. Any ri value equal to
    ''' "@@@@@" is printed blank.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_P(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite) As Integer
        'radiazioni
        Dim Rec_tmpStampa As New Record_Stampa_Det
        Dim wrk_Visito As String = ""
        Try

            ' The same load-and-blank step comes before each value row. Values are copied as text
            ' with no numeric check and cut to 100 characters.
            wrk_Visito = actVisita.ri(1)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""

            'esposizione totale
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(2) = Left(systemDB.VociLingua(4363, "Dose per esposizione totale"), 100)
            Rec_tmpStampa.ore(12) = Left(systemDB.VociLingua(4364, "mSv"), 100)
            Rec_tmpStampa.ore(13) = Left(wrk_Visito, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'di cui
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            ' This label uses ore(10), not ore(2) like the rows around it.
            Rec_tmpStampa.ore(10) = Left(systemDB.VociLingua(4365, "di cui:"), 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'a) esposizione accidentale
            wrk_Visito = actVisita.ri(2)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(2) = Left(systemDB.VociLingua(4366, "a) per esposizione accidentale"), 100)
            Rec_tmpStampa.ore(12) = Left(systemDB.VociLingua(4364, "mSv"), 100)
            Rec_tmpStampa.ore(13) = Left(wrk_Visito, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'b) esposizione emergenza
            wrk_Visito = actVisita.ri(3)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(2) = Left(systemDB.VociLingua(4367, "b) per esposizione di emergenza"), 100)
            Rec_tmpStampa.ore(12) = Left(systemDB.VociLingua(4364, "mSv"), 100)
            Rec_tmpStampa.ore(13) = Left(wrk_Visito, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'c) esposizione soggetta ad autorizzazione speciale
            wrk_Visito = actVisita.ri(4)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(2) = Left(systemDB.VociLingua(4368, "c) per esposizione soggetta ad autorizzazione speciale"), 100)
            Rec_tmpStampa.ore(12) = Left(systemDB.VociLingua(4364, "mSv"), 100)
            Rec_tmpStampa.ore(13) = Left(wrk_Visito, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)

            'dose a parti del corpo
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(2) = Left(systemDB.VociLingua(4369, "Dose a parti del corpo"), 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'mani
            wrk_Visito = actVisita.ri(5)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            ' The body-part rows put their label in ore(4) instead of ore(2).
            Rec_tmpStampa.ore(4) = Left(systemDB.VociLingua(4370, "mani"), 100)
            Rec_tmpStampa.ore(12) = Left(systemDB.VociLingua(4364, "mSv"), 100)
            Rec_tmpStampa.ore(13) = Left(wrk_Visito, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            'altri
            wrk_Visito = actVisita.ri(6)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            ' Here the label comes from data: ri(6) is printed as the label in ore(4) and ri(7) as
            ' the dose in ore(13), so two ri entries fill one row.
            Rec_tmpStampa.ore(4) = Left(wrk_Visito, 100)
            Rec_tmpStampa.ore(12) = Left(systemDB.VociLingua(4364, "mSv"), 100)
            ' wrk_Visito is reused for the second value only after ri(6) has been written to
            ' ore(4), so this reassignment leaves the label unchanged.
            wrk_Visito = actVisita.ri(7)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""
            Rec_tmpStampa.ore(13) = Left(wrk_Visito, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)

            '### INTERNA ####
            wrk_Visito = actVisita.ri(8)
            If wrk_Visito = "@@@@@" Then wrk_Visito = ""
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            ' ri(8) feeds this last row, which has its label from key 4371 in ore(2).
            Rec_tmpStampa.ore(2) = Left(systemDB.VociLingua(4371, "Dose efficace impegnata"), 100)
            Rec_tmpStampa.ore(12) = Left(systemDB.VociLingua(4364, "mSv"), 100)
            Rec_tmpStampa.ore(13) = Left(wrk_Visito, 100)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)

            riempiTab_Visita_Righe_P = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_P = -1
        End Try
    End Function

    ''' <summary>
    ''' Prints a "NOTE" heading followed by up to two wrapped blocks: the comments of the worker's
    ''' latest judgment, then the visit's own notes. The heading is added only when at least one of
    ''' them is non-empty, so a visit with neither adds no rows.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_Q(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite) As Integer
        'note giudizio clinico
        Dim Rec_tmpStampa As New Record_Stampa_Det
        Dim wrk_Descrizione As String = ""
        Dim wrk_Data As String = ""
        Dim wrk_Note As String = ""
        Dim wrk_Commenti As String = ""
        Dim wrk_VoceUltimoGiudizio As String = ""
        Dim wrk_codUltimoGiudizio As Integer = 0
        Dim rec_Giudizio As New Record_Lav_Giudizi
        Dim wrk_DataRaffr As DateTime
        Dim wrk_DataPrev As DateTime
        Try
            ' A note equal to "@@@@@" leaves wrk_Note empty, which keeps the visit-notes block
            ' out.
            If actVisita.note <> "@@@@@" Then wrk_Note = actVisita.note
            ' The latest judgment is first looked up by passing GetAttributo the visit date plus 7
            ' days and the visit date itself. For a visit on day D, that means D+7 and D.
            wrk_DataRaffr = DateAdd(DateInterval.Day, 7, actVisita.data)
            wrk_DataPrev = actVisita.data
            wrk_VoceUltimoGiudizio = archivioDB.GetAttributo("L_codUltimoGiudizio", actVisita.codLav, wrk_DataRaffr, wrk_DataPrev, "", 0)
            ' A numeric reply other than "0" is taken as the judgment code. The IsNumeric test
            ' keeps non-numeric text away from CInt.
            If IsNumeric(wrk_VoceUltimoGiudizio) And wrk_VoceUltimoGiudizio <> "0" Then
                wrk_codUltimoGiudizio = CInt(wrk_VoceUltimoGiudizio)
                rec_Giudizio = archivioDB.Table_LavGiudizi_Get(wrk_codUltimoGiudizio, False)
            Else
                ' When the first lookup gives nothing usable, it is retried with D+60 and D−30, in
                ' the same argument order as the first try.
                wrk_DataRaffr = DateAdd(DateInterval.Day, 60, actVisita.data)
                wrk_DataPrev = DateAdd(DateInterval.Day, -30, actVisita.data)
                wrk_VoceUltimoGiudizio = archivioDB.GetAttributo("L_codUltimoGiudizio", actVisita.codLav, wrk_DataRaffr, wrk_DataPrev, "", 0)
                If IsNumeric(wrk_VoceUltimoGiudizio) And wrk_VoceUltimoGiudizio <> "0" Then
                    wrk_codUltimoGiudizio = CInt(wrk_VoceUltimoGiudizio)
                    rec_Giudizio = archivioDB.Table_LavGiudizi_Get(wrk_codUltimoGiudizio, False)
                Else
                    ' When neither lookup finds a judgment, the record is reset, and the check on
                    ' its commenti below then decides whether a judgment block is printed.
                    rec_Giudizio.Reset(False)
                End If
            End If
            ' As with the note, a commenti value of "@@@@@" is treated as empty.
            If rec_Giudizio.commenti <> "@@@@@" Then wrk_Commenti = rec_Giudizio.commenti

            If wrk_Commenti <> "" Or wrk_Note <> "" Then
                'stampo prima riga di titolo
                Rec_tmpStampa.Reset(True)
                Rec_tmpStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                Rec_tmpStampa.riga = numRiga
                Rec_tmpStampa.ore(0) = Left(systemDB.VociLingua(4561, "NOTE"), 100)
                'inserisco nell'elenco
                actStampa.elencoRighe.Add(Rec_tmpStampa)
            End If

            '### NOTE DA GIUDIZIO CLINICO
            If wrk_Commenti <> "" Then
                ' This block is labelled with key 9999 ("Note giudizio"). Label and text go
                ' through the same 145-character wrapping as in riempiTab_Visita_Righe_M, so a
                ' long comment spans several ore(1) rows.
                wrk_Descrizione = systemDB.VociLingua(9999, "Note giudizio") & ": " & wrk_Commenti
                Do While wrk_Descrizione <> ""
                    DividiRighe(wrk_Descrizione, wrk_Data, 145)
                    'inserimento in stampa
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga
                    Rec_tmpStampa.ore(1) = Left(wrk_Data, 145)
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                Loop
            End If
            '### NOTE DA VISITA ###
            If wrk_Note <> "" Then
                ' The visit notes always print after the judgment comments, under label key 4560.
                wrk_Descrizione = systemDB.VociLingua(4560, "Note") & ": " & wrk_Note
                Do While wrk_Descrizione <> ""
                    DividiRighe(wrk_Descrizione, wrk_Data, 145)
                    'inserimento in stampa
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga
                    Rec_tmpStampa.ore(1) = Left(wrk_Data, 145)
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                Loop
            End If

            riempiTab_Visita_Righe_Q = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_Q = -1
        End Try
    End Function

    ''' <summary>
    ''' Prints the worker's vaccinations from a window around the visit: a heading row when at least
    ''' one is found, then two rows per vaccination. With isCartellaSan True the heading is numbered
    ''' from the shared ByRef contaPunti, which is incremented first. Otherwise a plain heading with
    ''' key 5322 is used and contaPunti stays unchanged. With no vaccinations nothing is added and
    ''' contaPunti does not move.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_R(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite, ByVal isCartellaSan As Boolean, ByRef contaPunti As Integer) As Integer
        'vaccinazioni
        Dim Rec_tmpStampa As New Record_Stampa_Det
        Dim wrk_DataAggPrec As DateTime
        Dim wrk_DataAggSuc As DateTime
        Dim wrk_listaVacc As New List(Of Integer)
        Dim wrk_codVacc As Integer
        Dim recVacc As New Record_Lav_Vaccinazioni
        Dim wrk_contaVacc As Integer
        Dim wrk_dosi As String = ""
        Try
            'carico elenco vaccinazioni
            wrk_DataAggPrec = DateAdd(DateInterval.Month, 2, actVisita.data)
            wrk_DataAggSuc = DateAdd(DateInterval.Month, -36, actVisita.data)
            ' The window runs from 36 months before the visit to 2 months after it. The later date
            ' is passed first, in the position that holds the visit date in the injury lookup of
            ' riempiTab_Visita_Righe_O.
            wrk_listaVacc = archivioDB.GetElencoCodici("ElencoVaccinazioniLavoratore", actVisita.codLav, wrk_DataAggPrec, wrk_DataAggSuc, "", False)
            If wrk_listaVacc.Count > 0 Then
                If isCartellaSan Then
                    contaPunti = contaPunti + 1
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga
                    ' For example, a contaPunti of 3 on entry becomes 4, and the heading reads "4.
                    ' " followed by the text for key 5260.
                    Rec_tmpStampa.ore(0) = Left(contaPunti.ToString & ". " & systemDB.VociLingua(5260, "VACCINAZIONI"), 100)
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                Else
                    Rec_tmpStampa.Reset(True)
                    Rec_tmpStampa.gruppo = numGruppo
                    numRiga = numRiga + 1
                    Rec_tmpStampa.riga = numRiga
                    Rec_tmpStampa.ore(0) = Left(systemDB.VociLingua(5322, "Vaccinazioni"), 100)
                    'inserisco nell'elenco
                    actStampa.elencoRighe.Add(Rec_tmpStampa)
                End If
            End If
            'elenco vaccinazioni
            For Each wrk_codVacc In wrk_listaVacc
                recVacc = archivioDB.Table_LavVaccinazioni_Get(wrk_codVacc, False)
                '### TIPO ###
                Rec_tmpStampa.Reset(True)
                Rec_tmpStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                Rec_tmpStampa.riga = numRiga
                Rec_tmpStampa.ore(10) = Left(recVacc.tipo, 100)
                wrk_dosi = ""
                ' Five dose dates, at indexes 0 to 4, are checked. A date equal to 1/1/1900 counts
                ' as no dose and is skipped, and the rest are joined with "; ". For the dates d0,
                ' 1/1/1900 and d2, the list is "d0; d2".
                For wrk_contaVacc = 0 To 4
                    If recVacc.data(wrk_contaVacc) <> New DateTime(1900, 1, 1) Then
                        If wrk_dosi <> "" Then wrk_dosi = wrk_dosi & "; "
                        wrk_dosi = wrk_dosi & recVacc.data(wrk_contaVacc).ToShortDateString
                    End If
                Next
                ' The "Dosi" label and the date list share one 100-character limit, so a long list
                ' of doses can be cut off.
                Rec_tmpStampa.ore(23) = Left(systemDB.VociLingua(5261, "Dosi") & ": " & wrk_dosi, 100)
                'inserisco nell'elenco
                actStampa.elencoRighe.Add(Rec_tmpStampa)
                '### RISPOSTA ###
                Rec_tmpStampa.Reset(True)
                Rec_tmpStampa.gruppo = numGruppo
                numRiga = numRiga + 1
                Rec_tmpStampa.riga = numRiga
                ' Any cicloCompleto value other than exactly "S", including an empty one, prints
                ' as "N".
                If recVacc.cicloCompleto = "S" Then
                    wrk_dosi = "S"
                Else
                    wrk_dosi = "N"
                End If
                Rec_tmpStampa.ore(10) = Left(systemDB.VociLingua(5262, "Ciclo completo") & ": " & wrk_dosi, 100)
                ' When risposta is empty or "@@@@@", ore(23) is left as Reset left it.
                If recVacc.risposta <> "" And recVacc.risposta <> "@@@@@" Then
                    Rec_tmpStampa.ore(23) = Left(recVacc.risposta, 100)
                End If
                'inserisco nell'elenco
                actStampa.elencoRighe.Add(Rec_tmpStampa)
            Next
            riempiTab_Visita_Righe_R = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_R = -1
        End Try
    End Function

    ''' <summary>
    ''' Prints three rows of the worker's personal data: name with sex and birth date, birth town
    ''' with province, and residence address. The record is found through the code returned for the
    ''' attribute "L_maxAnagr". Labels go in ore(6) and values in ore(11), ore(13) or ore(23), so
    ''' the first row, with two fields, is laid out differently from the other two.
    ''' </summary>
    Private Function riempiTab_Visita_Righe_S(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal actVisita As Record_Lav_Visite) As Integer
        'dati anagrafici lavoratore
        Dim Rec_tmpStampa As New Record_Stampa_Det
        Dim rec_Anag As New Record_Lav_Anagrafica
        Dim wrk_voceAnag As String = ""
        Dim wrk_Testo As String = ""
        Dim wrk_codAnag As Integer = 0
        Try
            ' The 1/1/1900 dates are passed in the positions where the other lookups pass a date
            ' range.
            wrk_voceAnag = archivioDB.GetAttributo("L_maxAnagr", actVisita.codLav, New DateTime(1900, 1, 1), New DateTime(1900, 1, 1), "", 0)
            ' A non-numeric reply leaves rec_Anag reset rather than loaded, and the rows below are
            ' still added from its fields.
            If IsNumeric(wrk_voceAnag) Then
                wrk_codAnag = CInt(wrk_voceAnag)
                rec_Anag = archivioDB.Table_LavAnagrafica_Get(wrk_codAnag, False)
            Else
                rec_Anag.Reset(False)
            End If
            '### NOME ###
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(6) = Left(systemDB.VociLingua(4005, "Nome:"), 135)
            ' Name and sex are combined as "name (sex)", so a name N with sex F gives "N (F)". The
            ' residence row below follows the pattern "address - town (province)".
            wrk_Testo = rec_Anag.nome & " (" & rec_Anag.sesso & ")"
            Rec_tmpStampa.ore(11) = Left(wrk_Testo, 135)
            Rec_tmpStampa.ore(8) = Left(systemDB.VociLingua(4007, "Data di Nascita:"), 135)
            Rec_tmpStampa.ore(13) = Left(rec_Anag.n_data.ToShortDateString, 135)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            '### CITTA' ###
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(6) = Left(systemDB.VociLingua(4008, "Comune di Nascita:"), 135)
            wrk_Testo = rec_Anag.n_comune & " (" & rec_Anag.n_prov & ")"
            ' The combined place values are cut to 200 characters, while labels and first-row
            ' values are cut to 135.
            Rec_tmpStampa.ore(23) = Left(wrk_Testo, 200)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)
            '### RESIDENZA ###
            Rec_tmpStampa.Reset(True)
            Rec_tmpStampa.gruppo = numGruppo
            numRiga = numRiga + 1
            Rec_tmpStampa.riga = numRiga
            Rec_tmpStampa.ore(6) = Left(systemDB.VociLingua(4009, "Indirizzo:"), 135)
            wrk_Testo = rec_Anag.res_indirizzo & " - " & rec_Anag.res_comune & " (" & rec_Anag.res_provincia & ")"
            'anche citta residenza
            Rec_tmpStampa.ore(23) = Left(wrk_Testo, 200)
            'inserisco nell'elenco
            actStampa.elencoRighe.Add(Rec_tmpStampa)

            ' On success this function always adds exactly three rows.
            riempiTab_Visita_Righe_S = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Visita_Righe_S = -1
        End Try
    End Function
End Module
