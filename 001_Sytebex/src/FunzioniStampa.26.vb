' Builds tabular print lists of companies and of worker groups and passes them to stampaElenco.
' Each procedure fills one Record_ElencoStampa_Tes header with a type key, a column count of 99, a
' title, an extraction line and an archive line. It then adds Record_ElencoStampa_Det pages whose
' rows are 25-cell string arrays, with each text cut to 100 characters. ProgrammazioneGruppi reads
' the groups due in a chosen month, while StampaAnagraficaAziende and StampaTelAziende work from a
' list of company codes. All three run a progress bar that is switched off in Finally, and they
' send any exception to ExceptionMessage.
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Sytebex.FunzioniLoc

Partial Module FunzioniStampa
#Region " Tipi di stampa "

    ''' <summary> Definizione delle voci di stampa. </summary>
    Enum TipoStampa As Short

        ' voci dal 100 al 199 sono lavoratori
        lav_certificato = 101
        lav_librettoSanitario = 102
        lav_DOSP = 103
        lav_visita = 104
        lav_esame = 105
        lav_vaccinazione = 106
        lav_cartellaSanitariaOld = 107
        lav_cartellaSanitariaNew = 108
        lav_diario = 109

        ' voci dal 200 al 299 sono ditte
        ditta_relazione = 201
        ditta_sopralluogo = 202
        ditta_registroEsposti_Elenco = 203
        ditta_registroEsposti_Registro = 204
        ditta_registroEsposti_Annotazioni = 205

        ' voci dal 300 al 399 sono archiviate
        stampaArchiviata = 301

        ' voci dal 400 al 499 sono stampe generiche
        elenco = 401
        questionario = 402
        elencoGiudizi = 403
        programmazione = 404
        elencoMansioni = 405

    End Enum

#End Region

#Region " Programmazione Gruppi "

    ''' <summary>
    ''' Stampa l'elenco in programmazione per gruppi
    ''' </summary>
    Friend Sub ProgrammazioneGruppi()

        If True Then ' solo per il folding
            Dim i As Integer
            Dim tb As DataTable
            Dim rDitta As Record_Ditte
            ' xElenco and recordElenco start as Nothing, and Reset is then called on them
            ' directly. Those calls can succeed only if both record types are structures, because
            ' calling a method through a Nothing class reference throws.
            Dim xElenco As Record_ElencoStampa_Tes = Nothing
            Dim recordElenco As Record_ElencoStampa_Det = Nothing
            Dim gruppo As New Record_Ditte_Gruppi
            Dim r As DataRow
            ' Nothing assigned to an Integer is 0. If InputAnnoMese leaves either value untouched,
            ' the zero check below ends the procedure.
            Dim annoExp As Integer = Nothing
            Dim meseExp As Integer = Nothing
            Dim intestazione As String = ""
            ' nuovagitta starts True, so the first row opens a company block without the change
            ' test. That test runs only from the second row on.
            Dim nuovagitta As Boolean = True
            Dim CodAziendaCorrente As Integer
            Dim numLav As Integer
            Dim crit As String
            Dim riga() As String

            Dim codGruppo As Integer
            Dim elencoLav As New List(Of Integer)
            ' totLav adds up the workers of every group of the current company. It is set back to
            ' 0 whenever a new company block starts.
            Dim totLav As Integer = 0
            Dim elencoRischi As New List(Of String)

            Try
                ' A year or month of zero ends the procedure. The Exit Sub still passes through
                ' Finally, which calls ProgressBar_Disattiva even though the bar was never
                ' started.
                InputAnnoMese(annoExp, meseExp, True)
                If annoExp = 0 Or meseExp = 0 Then
                    Exit Sub
                End If
                MainMenu.ProgressBar_Attiva(151, 50, False, "", False)
                MainMenu.ProgressBar_Incrementa()

                ' crit is the year padded to four digits followed by the month padded to two: year
                ' 12 and month 3 give 001203. Right keeps only the last characters, so a year with
                ' more than four digits loses its leading digits.
                crit = Microsoft.VisualBasic.Right("0000" & annoExp.ToString, 4)
                crit = crit & Microsoft.VisualBasic.Right("00" & meseExp.ToString, 2)
                ' Each returned row carries a company code (CodDitta) and a due group (CodGruppo).
                ' A company block closes whenever CodDitta differs from the previous row, so a
                ' company's rows must be adjacent. Otherwise the company is printed once for each
                ' run of its rows.
                tb = archivioDB.GetDataTable("ProgrGruppi", crit, 0, #1/1/1900#)
                MainMenu.ProgressBar_Incrementa()

                xElenco.Reset(False)
                xElenco.tipo = "progGruppi"
                xElenco.numColonne = 99
                ' intestazione della stampa
                xElenco.titolo = systemDB.get_VociLingua(9999, "Programmazione gruppi")
                intestazione = systemDB.get_VociLingua(3770, "Estrazione del") & " " & Now.Date.ToShortDateString
                xElenco.righeTestata.Add(intestazione)
                intestazione = systemDB.get_VociLingua(3771, "Archivio") & ": " & archivioDB.NomeArchivioSenzaPath
                xElenco.righeTestata.Add(intestazione)

                For i = 0 To tb.Rows.Count - 1
                    r = tb.Rows(i)
                    ' From the second row on, a change of CodDitta closes the previous company.
                    ' Its total row goes into cell 3, and its page is added to xElenco.pagineRighe
                    ' before the new company is set up.
                    If i > 0 Then
                        nuovagitta = (CodAziendaCorrente <> CInt(r.Item("CodDitta")))
                        If nuovagitta Then
                            ' ReDim riga(24) creates a new 25-cell array, indexes 0 to 24, with
                            ' every cell Nothing. Each Add therefore stores a distinct row, and
                            ' unused cells stay empty.
                            ReDim riga(24)
                            riga(3) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5293, "Totale lavoratori") & ": " & totLav, 100)
                            recordElenco.righeElenco.Add(riga)
                            xElenco.pagineRighe.Add(recordElenco)
                        End If
                    End If

                    If nuovagitta Then
                        ' Storing the new code here is what the change test compares against on
                        ' the next row. Zeroing totLav keeps the total to this company's groups
                        ' only.
                        CodAziendaCorrente = CInt(r.Item("CodDitta"))
                        totLav = 0

                        ' Reset(False) runs before the first row of each company page is added, so
                        ' the header rows below start the new page.
                        recordElenco.Reset(False)
                        rDitta = archivioDB.Table_Ditte_Get(CodAziendaCorrente, False)

                        ' The heading combines the localized month name, taken by month number
                        ' from the NomeMese list, with the year. It goes in cell 23.
                        intestazione = systemDB.get_VociLingua(5286, "Scadenza mese di") & " " & systemDB.get_VociLinguaElenco("NomeMese", meseExp) & " " & annoExp.ToString
                        ReDim riga(24)
                        riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                        recordElenco.righeElenco.Add(riga)
                        ' A row with every cell empty is used as vertical spacing between
                        ' sections.
                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)
                        ReDim riga(24)
                        ' Labels go in cell 10, and their values go in cell 24 or 23 of the same
                        ' or following rows.
                        riga(10) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5270, "Azienda/Reparto"), 100)
                        intestazione = archivioDB.GetAttributo("D_nomeGerarchiaLivello", CodAziendaCorrente, #1/1/1900#, #1/1/1900#, "", 0)
                        riga(24) = Microsoft.VisualBasic.Left(intestazione, 100)
                        recordElenco.righeElenco.Add(riga)
                        If rDitta.s_indirizzo <> "" Then
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(rDitta.s_indirizzo, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If
                        ' cap, comune and provincia are joined with single spaces, and empty parts
                        ' are skipped. cap 12345 with an empty comune and provincia AB gives
                        ' "12345 (AB)". If all three are empty, no row is added.
                        If rDitta.s_cap <> "" Then
                            intestazione = rDitta.s_cap
                        Else
                            intestazione = ""
                        End If
                        If rDitta.s_comune <> "" Then
                            If intestazione <> "" Then
                                intestazione = intestazione & " "
                            End If
                            intestazione = intestazione & rDitta.s_comune
                        End If
                        If rDitta.s_provincia <> "" Then
                            If intestazione <> "" Then
                                intestazione = intestazione & " "
                            End If
                            intestazione = intestazione & "(" & rDitta.s_provincia & ")"
                        End If
                        If intestazione <> "" Then
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If
                        If rDitta.s_telefono <> "" Then
                            ReDim riga(24)
                            intestazione = systemDB.get_VociLingua(5371, "tel.") & " " & rDitta.s_telefono
                            riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If

                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)
                        ReDim riga(24)
                        ' The doctor row is added even when med_nome is empty. In that case only
                        ' the label shows.
                        riga(10) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5309, "Medico responsabile"), 100)
                        riga(23) = Microsoft.VisualBasic.Left(rDitta.med_nome, 100)
                        recordElenco.righeElenco.Add(riga)
                        If rDitta.med_indirizzo <> "" Then
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(rDitta.med_indirizzo, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If
                        If rDitta.med_telefono <> "" Then
                            intestazione = systemDB.get_VociLingua(5371, "tel.") & " " & rDitta.med_telefono
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If

                    End If

                    ' legge il codice del gruppo di lavoratori
                    codGruppo = CInt(r.Item("CodGruppo"))
                    ' Every table row is one group. Its record and worker codes are read for that
                    ' row, and elencoRischi is cleared so risks are gathered per group.
                    gruppo = archivioDB.Table_DitteGruppi_Get(codGruppo, False)
                    elencoLav = archivioDB.GetElencoCodici("ElencoLavoratoriGruppo", codGruppo, #1/1/1900#, #1/1/1900#, "", False)
                    elencoRischi.Clear()

                    ReDim riga(24)
                    recordElenco.righeElenco.Add(riga)
                    ReDim riga(24)
                    ' In the group row, the label sits in cell 10, the group name in cell 7 and
                    ' the worker count in cell 13.
                    riga(10) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5282, "Gruppo"), 100)
                    riga(7) = Microsoft.VisualBasic.Left(gruppo.gruppo, 100)
                    riga(13) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5287, "N. lavoratori") & ": " & elencoLav.Count.ToString, 100)
                    recordElenco.righeElenco.Add(riga)
                    ReDim riga(24)
                    riga(11) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5288, "Periodicità") & ": " & gruppo.periodo.ToString & " " & systemDB.get_VociLingua(5201, "mesi"), 100)
                    ' The start date is a short date, as is the extraction date in the header.
                    riga(12) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5289, "Inizio") & ": " & gruppo.dataInizio.ToShortDateString, 100)
                    recordElenco.righeElenco.Add(riga)
                    ' totLav adds the size of each group's list, so a worker listed in two groups
                    ' of the same company is counted twice.
                    totLav += elencoLav.Count
                    ReDim riga(24)
                    recordElenco.righeElenco.Add(riga)

                    ReDim riga(24)
                    riga(24) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5290, "Elenco dei lavoratori appartenenti al gruppo"), 100)
                    recordElenco.righeElenco.Add(riga)
                    ' Each worker gets a name row. Then L_maxLav picks the anamnesis record to
                    ' read. CInt throws on text it cannot convert, and that ends the whole print
                    ' through the Catch.
                    For Each codLav As Integer In elencoLav
                        intestazione = ""
                        numLav = 0
                        intestazione = archivioDB.GetAttributo("L_nome", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                        ReDim riga(24)
                        riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                        recordElenco.righeElenco.Add(riga)
                        numLav = CInt(archivioDB.GetAttributo("L_maxLav", codLav, #1/1/1900#, #1/1/1900#, "", 0))
                        ' Only a positive anamnesis number loads a record. Workers with 0 add no
                        ' risks.
                        If numLav > 0 Then
                            Dim rLav As New Record_Lav_AnamLav
                            Dim stringa As String

                            rLav = archivioDB.Table_LavAnamLav_Get(numLav, True)
                            ' Risk names are kept once each, in order of first appearance across
                            ' the group's workers. Risks X,Y for one worker and Y,Z for the next
                            ' give X,Y,Z. A name equal to "@@@@@" is never listed.
                            For Each rischio As Record_Rischi In rLav.elencoRischi
                                stringa = ""
                                stringa = rischio.rischio
                                If stringa <> "@@@@@" Then
                                    If Not elencoRischi.Contains(stringa) Then
                                        elencoRischi.Add(stringa)
                                    End If
                                End If
                            Next
                        End If
                    Next
                    ReDim riga(24)
                    recordElenco.righeElenco.Add(riga)
                    ReDim riga(24)
                    riga(24) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5291, "Fattori di rischio"), 100)
                    recordElenco.righeElenco.Add(riga)
                    ' The gathered risks follow their heading, one per row in cell 23. An empty
                    ' list leaves the heading with no rows under it.
                    For Each rischio As String In elencoRischi
                        ReDim riga(24)
                        riga(23) = Microsoft.VisualBasic.Left(rischio, 100)
                        recordElenco.righeElenco.Add(riga)
                    Next
                    ReDim riga(24)
                    recordElenco.righeElenco.Add(riga)
                    ReDim riga(24)
                    riga(24) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(9999, "Prestazioni"), 100)
                    recordElenco.righeElenco.Add(riga)
                    ' The group is read as twelve exam slots at indexes 0 to 11, and empty slots
                    ' are skipped. esami must have at least 12 elements, or the indexing throws.
                    For x As Integer = 0 To 11
                        If gruppo.esami(x) <> "" Then
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(gruppo.esami(x), 100)
                            recordElenco.righeElenco.Add(riga)
                        End If
                    Next

                Next
                ' The change test never closes the last company, so its total and page are added
                ' here. An empty table adds nothing, which leads to the warning below.
                If tb.Rows.Count > 0 Then
                    ReDim riga(24)
                    riga(3) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5293, "Totale lavoratori") & ": " & totLav, 100)
                    recordElenco.righeElenco.Add(riga)
                    xElenco.pagineRighe.Add(recordElenco)
                End If

                MainMenu.ProgressBar_Incrementa()
                ' stampa
                If xElenco.pagineRighe.Count > 0 Then
                    stampaElenco(xElenco, True, False)
                Else
                    Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.get_VociLingua(5226, "Nessuna prestazione prevista"))
                End If

                MainMenu.ProgressBar_Incrementa()
            Catch ex As Exception
                ExceptionMessage(ex)
            Finally
                MainMenu.ProgressBar_Disattiva()
            End Try
        End If

    End Sub

#End Region

#Region " Procedure di stampa su File di Excell "

    ''' <summary>
    ''' Prints the registry data of the given companies in list order. With flagElencoLavoratori,
    ''' each company gets its own page with its deadline, responsible doctor and workers. Without
    ''' it, all companies share one page and are separated by two empty rows. flagAnteprima and
    ''' flagCanSave go to stampaElenco unchanged.
    ''' </summary>
    Friend Sub StampaAnagraficaAziende(ByVal elencoCodici As List(Of Integer), ByVal flagElencoLavoratori As Boolean, Optional ByVal flagAnteprima As Boolean = True, Optional ByVal flagCanSave As Boolean = False)
        If True Then ' solo per il folding
            Dim i As Integer
            Dim rDitta As New Record_Ditte
            Dim xElenco As New Record_ElencoStampa_Tes
            Dim recordElenco As New Record_ElencoStampa_Det
            Dim codiceAzienda As Integer = 0
            Dim elencoLav As New List(Of Integer)
            Dim intestazione As String
            Dim riga() As String

            Try
                ' The bar is sized at the company count plus five. It advances once at the start
                ' and once per company.
                MainMenu.ProgressBar_Attiva(elencoCodici.Count + 5, 1, False, "", False)
                MainMenu.ProgressBar_Incrementa()

                xElenco.Reset(False)
                xElenco.tipo = "elencoDitte"
                xElenco.numColonne = 99
                xElenco.titolo = systemDB.get_VociLingua(5210, "Menu gestione Aziende")
                intestazione = systemDB.get_VociLingua(3770, "Estrazione del") & " " & Now.Date.ToShortDateString
                xElenco.righeTestata.Add(intestazione)
                intestazione = systemDB.get_VociLingua(3771, "Archivio") & ": " & archivioDB.NomeArchivioSenzaPath
                xElenco.righeTestata.Add(intestazione)

                For i = 0 To elencoCodici.Count - 1
                    codiceAzienda = elencoCodici(i)
                    ' With a page per company, the record is reset for every company. Otherwise it
                    ' is reset only before the first, so every company is appended to the same
                    ' page.
                    If i = 0 Or flagElencoLavoratori Then
                        recordElenco.Reset(False)
                    End If
                    rDitta = archivioDB.Table_Ditte_Get(codiceAzienda, False)
                    ReDim riga(24)
                    riga(10) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5270, "Azienda/Reparto"), 100)
                    intestazione = archivioDB.GetAttributo("D_nomeGerarchiaLivello", codiceAzienda, #1/1/1900#, #1/1/1900#, "", 0)
                    riga(24) = Microsoft.VisualBasic.Left(intestazione, 100)
                    recordElenco.righeElenco.Add(riga)
                    If rDitta.s_indirizzo <> "" Then
                        ReDim riga(24)
                        riga(23) = Microsoft.VisualBasic.Left(rDitta.s_indirizzo, 100)
                        recordElenco.righeElenco.Add(riga)
                    End If
                    If rDitta.s_cap <> "" Then
                        intestazione = rDitta.s_cap
                    Else
                        intestazione = ""
                    End If
                    If rDitta.s_comune <> "" Then
                        If intestazione <> "" Then
                            intestazione = intestazione & " "
                        End If
                        intestazione = intestazione & rDitta.s_comune
                    End If
                    If rDitta.s_provincia <> "" Then
                        If intestazione <> "" Then
                            intestazione = intestazione & " "
                        End If
                        intestazione = intestazione & "(" & rDitta.s_provincia & ")"
                    End If
                    If intestazione <> "" Then
                        ReDim riga(24)
                        riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                        recordElenco.righeElenco.Add(riga)
                    End If
                    If rDitta.s_telefono <> "" Then
                        ReDim riga(24)
                        intestazione = systemDB.get_VociLingua(5371, "tel.") & " " & rDitta.s_telefono
                        riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                        recordElenco.righeElenco.Add(riga)
                    End If
                    ' Unlike ProgrammazioneGruppi, this listing also prints the fax number when
                    ' one is present.
                    If rDitta.s_fax <> "" Then
                        ReDim riga(24)
                        intestazione = systemDB.get_VociLingua(9999, "fax") & " " & rDitta.s_fax
                        riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                        recordElenco.righeElenco.Add(riga)
                    End If

                    If flagElencoLavoratori Then
                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)
                        ' This row is added before its cells are filled. Since riga is an array
                        ' object, the label and date written next still show in the stored row.
                        ' The date cell is set only when visite_inizio differs from the literal it
                        ' is compared with.
                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)
                        riga(10) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(9999, "Scadenza"), 100)
                        If rDitta.visite_inizio <> #1/1/1900# Then
                            riga(23) = rDitta.visite_inizio.ToShortDateString
                        End If
                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)
                        ReDim riga(24)
                        riga(10) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(5309, "Medico responsabile"), 100)
                        riga(23) = Microsoft.VisualBasic.Left(rDitta.med_nome, 100)
                        recordElenco.righeElenco.Add(riga)
                        If rDitta.med_indirizzo <> "" Then
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(rDitta.med_indirizzo, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If
                        If rDitta.med_telefono <> "" Then
                            intestazione = systemDB.get_VociLingua(5371, "tel.") & " " & rDitta.med_telefono
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If
                        ' The doctor's email is printed here, and in this file only in this
                        ' procedure.
                        If rDitta.med_email <> "" Then
                            intestazione = systemDB.get_VociLingua(9999, "email") & " " & rDitta.med_email
                            ReDim riga(24)
                            riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                            recordElenco.righeElenco.Add(riga)
                        End If

                        elencoLav = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", codiceAzienda, #1/1/1900#, #1/1/1900#, "", True)
                        ' With no workers, the worker block is skipped, and only the closing count
                        ' row, reading 0, is added.
                        If elencoLav.Count > 0 Then
                            Dim nuovaColonna As Boolean = True
                            Dim cognomeNome As String
                            Dim mansione As String
                            Dim nascita As String
                            ReDim riga(24)
                            recordElenco.righeElenco.Add(riga)
                            For Each cod As Integer In elencoLav
                                cognomeNome = ""
                                mansione = ""
                                nascita = ""
                                cognomeNome = archivioDB.GetAttributo("L_nome", cod, #1/1/1900#, #1/1/1900#, "", 0)
                                mansione = archivioDB.GetAttributo("L_mansione", cod, #1/1/1900#, #1/1/1900#, "", 0)
                                nascita = archivioDB.GetAttributo("L_nascita", cod, #1/1/1900#, #1/1/1900#, "", 0)
                                ' The birth date is printed as a short date only when IsDate
                                ' accepts it. Any other text, empty included, is printed as it is.
                                If IsDate(nascita) Then
                                    nascita = CDate(nascita).ToShortDateString
                                End If
                                ReDim riga(24)
                                ' The "Lavoratori" label appears only in cell 10 of the first
                                ' worker row. Later rows leave that cell empty so the names line
                                ' up beneath it.
                                If nuovaColonna Then
                                    riga(10) = Microsoft.VisualBasic.Left(systemDB.get_VociLingua(9999, "Lavoratori"), 100)
                                    nuovaColonna = False
                                End If
                                ' In each worker row, the name goes in cell 11, the birth date in
                                ' cell 12 and the job in cell 13, each cut to 100 characters.
                                riga(11) = Microsoft.VisualBasic.Left(cognomeNome, 100)
                                riga(12) = Microsoft.VisualBasic.Left(nascita, 100)
                                riga(13) = Microsoft.VisualBasic.Left(mansione, 100)
                                recordElenco.righeElenco.Add(riga)
                            Next
                        End If
                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)
                        ReDim riga(24)
                        intestazione = systemDB.get_VociLingua(9999, "N. lavoratori") & ": " & elencoLav.Count.ToString
                        riga(23) = Microsoft.VisualBasic.Left(intestazione, 100)
                        recordElenco.righeElenco.Add(riga)
                        ' In per-company mode, each company's page is added as soon as its count
                        ' row is written.
                        xElenco.pagineRighe.Add(recordElenco)
                    Else
                        ' In single-page mode, two empty rows separate one company from the next
                        ' on the shared page.
                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)
                        ReDim riga(24)
                        recordElenco.righeElenco.Add(riga)

                    End If

                    MainMenu.ProgressBar_Incrementa()
                Next
                ' In single-page mode, the shared page is added once after the loop, even when
                ' elencoCodici is empty. stampaElenco then receives one empty page, so the warning
                ' below appears only in per-company mode with an empty list.
                If Not flagElencoLavoratori Then
                    xElenco.pagineRighe.Add(recordElenco)
                End If
                If xElenco.pagineRighe.Count > 0 Then
                    stampaElenco(xElenco, flagAnteprima, flagCanSave)
                Else
                    Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun dato disponibile"))
                End If

            Catch ex As Exception
                ExceptionMessage(ex)
            Finally
                MainMenu.ProgressBar_Disattiva()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints one row per company, all on a single page. The hierarchy name goes in cell 1, and the
    ''' phone number goes in cell 13 when one is present.
    ''' </summary>
    Friend Sub StampaTelAziende(ByVal elencoCodici As List(Of Integer), Optional ByVal flagAnteprima As Boolean = True, Optional ByVal flagCanSave As Boolean = False)
        If True Then ' solo per il folding
            Dim i As Integer
            Dim rDitta As New Record_Ditte
            Dim xElenco As New Record_ElencoStampa_Tes
            Dim recordElenco As New Record_ElencoStampa_Det
            Dim codiceAzienda As Integer = 0
            Dim intestazione As String
            Dim riga() As String

            Try
                MainMenu.ProgressBar_Attiva(elencoCodici.Count + 5, 1, False, "", False)
                MainMenu.ProgressBar_Incrementa()

                xElenco.Reset(False)
                xElenco.tipo = "elencoDitte"
                xElenco.numColonne = 99
                xElenco.titolo = systemDB.get_VociLingua(5210, "Menu gestione Aziende")
                intestazione = systemDB.get_VociLingua(3770, "Estrazione del") & " " & Now.Date.ToShortDateString
                xElenco.righeTestata.Add(intestazione)
                intestazione = systemDB.get_VociLingua(3771, "Archivio") & ": " & archivioDB.NomeArchivioSenzaPath
                xElenco.righeTestata.Add(intestazione)

                For i = 0 To elencoCodici.Count - 1
                    codiceAzienda = elencoCodici(i)
                    ' Reset runs only before the first company, so every row builds up on one
                    ' page. With an empty list it never runs, and the record from New is used as
                    ' it is.
                    If i = 0 Then
                        recordElenco.Reset(False)
                    End If
                    rDitta = archivioDB.Table_Ditte_Get(codiceAzienda, False)
                    ReDim riga(24)
                    intestazione = archivioDB.GetAttributo("D_nomeGerarchiaLivello", codiceAzienda, #1/1/1900#, #1/1/1900#, "", 0)
                    riga(1) = Microsoft.VisualBasic.Left(intestazione, 100)
                    If rDitta.s_telefono <> "" Then
                        riga(13) = Microsoft.VisualBasic.Left(rDitta.s_telefono, 100)
                    End If
                    ' The row is added even without a phone, so every code in the list yields
                    ' exactly one row.
                    recordElenco.righeElenco.Add(riga)
                    MainMenu.ProgressBar_Incrementa()
                Next
                ' The page is added unconditionally, so pagineRighe always has one entry here and
                ' the warning branch is not reached.
                xElenco.pagineRighe.Add(recordElenco)
                If xElenco.pagineRighe.Count > 0 Then
                    stampaElenco(xElenco, flagAnteprima, flagCanSave)
                Else
                    Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Nessun dato disponibile"))
                End If

            Catch ex As Exception
                ExceptionMessage(ex)
            Finally
                MainMenu.ProgressBar_Disattiva()
            End Try
        End If
    End Sub

#End Region

End Module
