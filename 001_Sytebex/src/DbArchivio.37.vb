Partial Public Class DbArchivio

#Region "Allegato 3B"

    ''' <summary>
    ''' Dati aggregati sanitari e di rischio di una ditta per un anno (relazione all'ASL, allegato 3B,
    ''' modello 2016), come tabella (colonna, riga) per XLS_EsportaDati con i suoi comandi di formato:
    ''' dati della ditta e del medico, poi per Maschi / Femmine / Totale i lavoratori occupati al 30/06
    ''' e al 31/12, quelli in sorveglianza sanitaria (ultimo giudizio entro l'anno con tipoRischio 2-4,
    ''' quelli che chiedono il giudizio per la mansione), i visitati nell'anno, l'ultimo giudizio
    ''' dell'anno per Mans_TipoGiudizio 1-5, gli esposti a cancerogeni e a chimici e le malattie
    ''' professionali segnalate nell'anno. I lavoratori sono quelli della ditta e dei suoi discendenti
    ''' (GetElencoCodici). dirTerr resta Nothing se la ditta non c'è, se non ha lavoratori nell'anno,
    ''' se l'utente annulla o in caso di errore.
    ''' </summary>
    Friend Sub GetAllegato3B_2016(ByVal codiceDitta As Integer, ByVal anno As Integer, ByRef dirTerr As Object, ByRef righeXLS As List(Of FunzioniExcel.XLS_formatStatement))

        Dim inizioAnno As New Date(anno, 1, 1)
        Dim fineAnno As New Date(anno, 12, 31)
        ' Column 0 holds the labels and columns 1-3 hold Maschi, Femmine and Totale. Rows 0-10 are
        ' the firm block, row 11 stays empty as a spacer, row 12 is the heading and rows 13-24
        ' hold the counts.
        Dim tabella(3, 24) As Object
        Dim occupati As List(Of Integer)
        ' Caches each worker's upper-cased sex, so a worker counted in several rows is read
        ' through Table_Lav_Get only once.
        Dim sessi As New Dictionary(Of Integer, String)
        ' conteggi per riga della tabella: (0) maschi, (1) femmine, (2) totale
        Dim conta As New Dictionary(Of Integer, Integer())

        Try
            ' Cleared first so that every early Exit Sub below, cancellation included, leaves the
            ' caller with Nothing.
            dirTerr = Nothing

            Dim ditta As Record_Ditte = Table_Ditte_Get(codiceDitta, False)
            ' A returned record whose code differs from the one asked for is taken as a missing
            ' firm.
            If ditta.codice <> codiceDitta Then Exit Sub

            ' Like every year-wide query below, GetElencoCodici gets the end date first and the
            ' start date second. These workers drive the per-worker loop further down.
            occupati = GetElencoCodici("ElencoLavoratoriDitta", codiceDitta, fineAnno, inizioAnno)
            If occupati.Count = 0 Then Exit Sub

            ' Every counted row starts at zero. Rows nobody falls into still print 0, and the
            ' index 16 + mansTipoGiudizio always finds an entry.
            For r As Integer = 13 To 24
                conta(r) = New Integer() {0, 0, 0}
            Next

            ' aggiunge un lavoratore al conteggio della riga
            Dim aggiungi = Sub(riga As Integer, codLav As Integer)
                               If Not sessi.ContainsKey(codLav) Then sessi(codLav) = Table_Lav_Get(codLav, False).sesso.ToUpper
                               ' A sex that is neither M nor F only raises the total, so Maschi
                               ' plus Femmine can be less than Totale.
                               If sessi(codLav) = "M" Then conta(riga)(0) += 1
                               If sessi(codLav) = "F" Then conta(riga)(1) += 1
                               conta(riga)(2) += 1
                           End Sub

            ' Single-day ranges give the headcount on 30/06 and on 31/12.
            For Each codLav As Integer In GetElencoCodici("ElencoLavoratoriDitta", codiceDitta, New Date(anno, 6, 30), New Date(anno, 6, 30))
                aggiungi(13, codLav)
            Next
            For Each codLav As Integer In GetElencoCodici("ElencoLavoratoriDitta", codiceDitta, fineAnno, fineAnno)
                aggiungi(14, codLav)
            Next
            For Each codLav As Integer In GetElencoCodici("ElencoLavoratoriDittaConVisite", codiceDitta, fineAnno, inizioAnno)
                aggiungi(16, codLav)
            Next
            For Each codLav As Integer In GetElencoCodici("ElencoLavoratoriDittaConRischio", codiceDitta, fineAnno, inizioAnno, "isCancerogeno")
                aggiungi(22, codLav)
            Next
            For Each codLav As Integer In GetElencoCodici("ElencoLavoratoriDittaConRischio", codiceDitta, fineAnno, inizioAnno, "isChimico")
                aggiungi(23, codLav)
            Next

            ' The bar's maximum is one more than the number of workers, and it advances before
            ' each worker is processed.
            MainMenu.ProgressBar_Attiva(occupati.Count + 1, 1, True, systemDB.VociLingua(9999, "Record"), True)

            For Each codLav As Integer In occupati

                MainMenu.ProgressBar_Incrementa()
                ' Cancelling leaves dirTerr Nothing and righeXLS untouched, because the formatting
                ' commands are added only after this loop.
                If MainMenu.ProgressBar_ButtonAnnullaClicked = True Then Exit Sub

                ' sorveglianza: ultimo giudizio fino a fine anno
                Dim giudizi As List(Of Integer) = GetElencoCodici("ElencoGiudiziLavoratore", codLav, fineAnno)
                ' The first code in the list is taken as the latest judgement. Only the end date
                ' is given, so a judgement from an earlier year still counts for surveillance when
                ' its tipoRischio is 2, 3 or 4.
                If giudizi.Count > 0 Then
                    Dim g As Record_Lav_Giudizi = Table_LavGiudizi_Get(giudizi(0), False)
                    If g.tipoRischio >= 2 And g.tipoRischio <= 4 Then aggiungi(15, codLav)
                End If

                ' esito: ultimo giudizio dell'anno
                giudizi = GetElencoCodici("ElencoGiudiziLavoratore", codLav, fineAnno, inizioAnno)
                ' Here the list is limited to the year, so a worker with no judgement in the year
                ' gets no outcome row. For example, mansTipoGiudizio 3 goes to row 19, and values
                ' outside 1-5 are counted nowhere.
                If giudizi.Count > 0 Then
                    Dim g As Record_Lav_Giudizi = Table_LavGiudizi_Get(giudizi(0), False)
                    If g.mansTipoGiudizio >= 1 And g.mansTipoGiudizio <= 5 Then aggiungi(16 + g.mansTipoGiudizio, codLav)
                End If

                For Each codInf As Integer In GetElencoCodici("ElencoInfortuniLavoratore", codLav, fineAnno, inizioAnno)
                    ' A worker is added once per reported injury record, so two reported cases for
                    ' the same worker add two to row 24.
                    If Table_LavInfortuni_Get(codInf, False).segnalato = "S" Then aggiungi(24, codLav)
                Next

            Next

            ' INTESTAZIONE E DATI DELLA DITTA
            tabella(0, 0) = systemDB.VociLingua(9999, "Allegato 3B - Informazioni relative ai dati aggregati sanitari e di rischio dei lavoratori sottoposti a sorveglianza sanitaria")
            tabella(0, 1) = systemDB.VociLingua(9999, "Anno di riferimento")
            tabella(1, 1) = anno.ToString
            tabella(0, 2) = systemDB.VociLingua(9999, "Medico competente")
            tabella(1, 2) = ditta.med_nome
            tabella(0, 3) = systemDB.VociLingua(9999, "Codice fiscale del medico")
            tabella(1, 3) = ditta.med_cf
            tabella(0, 4) = systemDB.VociLingua(9999, "Ragione sociale")
            tabella(1, 4) = ditta.ragSoc
            tabella(0, 5) = systemDB.VociLingua(9999, "Codice fiscale")
            tabella(1, 5) = ditta.cf
            tabella(0, 6) = systemDB.VociLingua(9999, "Partita IVA")
            tabella(1, 6) = ditta.pi
            tabella(0, 7) = systemDB.VociLingua(9999, "Codice ATECO")
            tabella(1, 7) = ditta.ateco
            tabella(0, 8) = systemDB.VociLingua(9999, "Unità produttiva")
            ' Trim drops the joining space when either the description or the address is empty.
            tabella(1, 8) = (ditta.ul_descrizione & " " & ditta.ul_indirizzo).Trim
            tabella(0, 9) = systemDB.VociLingua(9999, "Comune")
            ' The province is added in brackets only when present, as in "Roma (RM)"; otherwise
            ' only the town is shown.
            tabella(1, 9) = ditta.ul_comune & If(ditta.ul_provincia <> "", " (" & ditta.ul_provincia & ")", "")
            tabella(0, 10) = systemDB.VociLingua(9999, "ASL")
            tabella(1, 10) = ditta.ul_asl

            ' CONTEGGI
            tabella(1, 12) = systemDB.VociLingua(9999, "Maschi")
            tabella(2, 12) = systemDB.VociLingua(9999, "Femmine")
            tabella(3, 12) = systemDB.VociLingua(9999, "Totale")
            tabella(0, 13) = systemDB.VociLingua(9999, "Lavoratori occupati al") & " " & Format(New Date(anno, 6, 30), "dd/MM/yyyy")
            tabella(0, 14) = systemDB.VociLingua(9999, "Lavoratori occupati al") & " " & Format(fineAnno, "dd/MM/yyyy")
            tabella(0, 15) = systemDB.VociLingua(9999, "Lavoratori soggetti a sorveglianza sanitaria")
            tabella(0, 16) = systemDB.VociLingua(9999, "Lavoratori visitati nell'anno")
            ' Fallback labels, in mansTipoGiudizio order, used when the language list has no text
            ' for TipoGiudizio i.
            Dim giudizio() As String = {"Idonei", "Idonei con prescrizioni/limitazioni temporanee", "Idonei con prescrizioni/limitazioni permanenti", "Inidonei temporanei", "Inidonei permanenti"}
            For i As Integer = 1 To 5
                tabella(0, 16 + i) = systemDB.VociLinguaElenco("TipoGiudizio", i)
                If tabella(0, 16 + i) = "" Then tabella(0, 16 + i) = systemDB.VociLingua(9999, giudizio(i - 1))
            Next
            tabella(0, 22) = systemDB.VociLingua(9999, "Lavoratori esposti ad agenti cancerogeni")
            tabella(0, 23) = systemDB.VociLingua(9999, "Lavoratori esposti ad agenti chimici")
            tabella(0, 24) = systemDB.VociLingua(9999, "Malattie professionali segnalate")
            For r As Integer = 13 To 24
                For c As Integer = 0 To 2
                    ' Each conta entry is written as strings into columns 1-3, in the order
                    ' maschi, femmine, totale.
                    tabella(c + 1, r) = conta(r)(c).ToString
                Next
            Next

            ' FORMATO (range "riga:colonna", da 1)
            righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Col_ColumnWidth, "60", "", "1"))
            ' Sheet positions count from 1, so sheet column c is table column c - 1. The value
            ' columns 2-4 get a fixed width and centring, and their cells in sheet row 13, the
            ' Maschi/Femmine/Totale heading, are bold.
            For c As Integer = 2 To 4
                righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Col_ColumnWidth, "14", "", c.ToString))
                righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Col_HorizontalAlignment, "center", "", c.ToString))
                righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Cell_FontBold, "", c.ToString, "13"))
            Next
            ' The title in sheet row 1 spans columns 1-4 and gets a larger, bold font.
            righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Range_MergeVerticale, "", "1:1", "1:4"))
            righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Range_FontSize, "14", "1:1", "1:4"))
            righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Cell_FontBold, "", "1", "1"))
            ' The firm block, sheet rows 2-11 (table rows 1-10), is formatted as text, and each
            ' value cell is merged across columns 2-4.
            righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Range_CellFormat, "text", "2:2", "11:4"))
            For r As Integer = 2 To 11
                righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Range_Merge, "", r.ToString & ":2", r.ToString & ":4"))
            Next
            ' Sheet row 13 is the heading row. Sheet rows 14-25 are table rows 13-24, which hold
            ' the counts and are formatted as integers.
            righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Range_Color, "azzurro", "13:1", "13:4"))
            righeXLS.Add(Formato3B(FunzioniExcel.XLS_formatType.Range_CellFormat, "integer", "14:2", "25:4"))

            ' The table is handed over only after it has been filled completely.
            dirTerr = tabella

        Catch ex As Exception
            dirTerr = Nothing
            ' Errors are shown through ExceptionMessage and not rethrown, so the caller sees only
            ' dirTerr set to Nothing.
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Packs one formatting command. cX and cY are passed through exactly as the caller wrote them,
    ''' with no checking.
    ''' </summary>
    Private Shared Function Formato3B(tipo As FunzioniExcel.XLS_formatType, valore As String, cX As String, cY As String) As FunzioniExcel.XLS_formatStatement
        Dim comando As New FunzioniExcel.XLS_formatStatement
        comando.tipo = tipo
        comando.valore = valore
        comando.cX = cX
        comando.cY = cY
        Return comando
    End Function

#End Region

End Class
