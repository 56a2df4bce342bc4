' Builds the rows of several chapters of a per-company report and of a standalone fitness
' certificate by appending detail records to a print header's elencoRighe. Each chapter function
' takes the print header and the row and group counters ByRef, so a caller can chain chapters and
' get consecutive riga numbers across them. Every row is built the same way: one local detail
' record is reset, stamped with gruppo and the next riga, filled in its ore text slots and added.
' Worker data comes from archivioDB lookups and labels from systemDB.get_VociLingua. Each function
' returns 1 on success, or -1 after ExceptionMessage, and rows already added stay in place.
Imports System.Data.SqlClient

Partial Module FunzioniStampa

    ''' <summary>
    ''' Appends the worker table for one company. It writes a title row, a heading wrapped at 145
    ''' characters, a blank row and a column-label row. Then it writes a block for each worker in
    ''' lavoratoriDitta that has last-visit text for the period. With the relazione_allegatoA
    ''' permission it also adds a closing date and signature block. Workers are written in list
    ''' order, so a code listed twice is written twice.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_06(ByRef actStampa As Sytebex.Record_Stampa_Tes, _
                                                ByRef numRiga As Integer, _
                                                ByRef numGruppo As Integer, _
                                                ByVal codiceDitta As Integer, _
                                                ByVal lavoratoriDitta As List(Of Integer), _
                                                ByVal dataInizio As Date, _
                                                ByVal dataFine As Date) As Integer
        Dim actDetail As New FunzioniLoc.Record_Stampa_Det

        Dim sLav As String = ""
        Dim sTrattino As String = ""

        Dim sNomeDitta As String = ""

        Dim sScadenzario As String = ""
        Dim sIntestazione As String = ""

        ' sottolineatura
        Dim cicla As Integer

        sTrattino = ""
        ' Builds a 50-dot line used as a line to write on by hand; Left(sTrattino, 135) later
        ' still yields all 50 dots.
        For cicla = 0 To 49
            sTrattino += "."
        Next

        Dim codiceLav As Integer
        Dim sDataVisita As String, sGiudizio As String

        Try
            ' The company name is read with placeholder dates and is used only when the
            ' relazione_allegatoA permission appends it to the title.
            sNomeDitta = archivioDB.GetAttributo("D_nomeDittaReparto", codiceDitta, #1/1/1900#, #1/1/1900#, "", 0)

            ' Every row follows the same order: Reset, set gruppo, increment the shared numRiga,
            ' then assign riga. Row numbers therefore continue from the caller's value with no
            ' gaps.
            actDetail.Reset(True)

            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            sScadenzario = systemDB.get_VociLingua(4435, "ALLEGATO 'A'")
            If VersioniCustom.CustPermesso("relazione_allegatoA") Then
                sScadenzario += "  -  " & sNomeDitta
            End If
            ' The title goes in slot 29, cut to 100 characters, so a long company name can be
            ' truncated.
            actDetail.ore(29) = Left(sScadenzario, 100)
            actStampa.elencoRighe.Add(actDetail)

            sScadenzario = systemDB.get_VociLingua(4518, "Elenco nominativo dei lavoratori dell'Azienda con mansione, periodicità della visita medica, data")
            sScadenzario += " " & systemDB.get_VociLingua(4519, "ultima visita, giudizio di idoneità alla mansione specifica ed eventuali prescrizioni")

            ' The loop ends only when sScadenzario becomes empty, and inside it only DividiRighe
            ' can change it. Each pass puts the next piece, at most 145 characters, into
            ' sIntestazione.
            Do While sScadenzario <> ""
                DividiRighe(sScadenzario, sIntestazione, 145)

                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actDetail.ore(1) = Left(sIntestazione, 145)
                actStampa.elencoRighe.Add(actDetail)
            Loop

            ' Blank separator row between the heading and the column labels.
            actDetail.Reset(True)
            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            actStampa.elencoRighe.Add(actDetail)

            ' Column labels sit in slots 6 to 9, while each worker's data goes in slots 10 to 13.
            actDetail.Reset(True)
            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            actDetail.ore(6) = Left(systemDB.get_VociLingua(4482, "Nome"), 135)
            actDetail.ore(7) = Left(systemDB.get_VociLingua(4483, "Mansione"), 135)
            actDetail.ore(8) = Left(systemDB.get_VociLingua(4516, "Per.  Ult.visita"), 135)
            actDetail.ore(9) = Left(systemDB.get_VociLingua(4517, "Giudizio / Prescrizioni"), 135)
            actStampa.elencoRighe.Add(actDetail)

            ' scrittura dei lavoratori
            For Each codiceLav In lavoratoriDitta

                sLav = ""
                ' The lookup receives dataFine and then dataInizio; a worker whose result is empty
                ' gets no rows at all.
                sLav = archivioDB.GetAttributo("L_dataUltimaVisita", codiceLav, dataFine, dataInizio, "", 0)

                If sLav <> "" Then
                    Dim codGiudizio As Integer = 0
                    Dim codAnamLav As Integer = 0
                    Dim recGiudizio As New Record_Lav_Giudizi
                    Dim recAnamLav As New Record_Lav_AnamLav
                    Dim strNome As String = ""
                    Dim numRiga1 As Short = 0
                    Dim first As Boolean = True

                    strNome = archivioDB.GetAttributo("L_nome", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)

                    ' CInt throws if the attribute text is not numeric, which ends the whole
                    ' chapter through the Catch with -1.
                    codGiudizio = CInt(archivioDB.GetAttributo("L_codUltimoGiudizio", codiceLav, dataFine, dataInizio, "", 0))
                    recGiudizio = archivioDB.Table_LavGiudizi_Get(codGiudizio, False)
                    codAnamLav = CInt(archivioDB.GetAttributo("L_maxLav", codiceLav, dataFine, dataInizio, "", 0))

                    recAnamLav = archivioDB.Table_LavAnamLav_Get(codAnamLav, True)
                    ' -99 in the first period leaves the periodicity at 0. The value is held in a
                    ' Short, so a period outside the Short range raises an overflow that the Catch
                    ' turns into -1.
                    If recAnamLav.periodi(0) <> -99 Then numRiga1 = recAnamLav.periodi(0)

                    sScadenzario = ""
                    ' Judgment text is built only for a judgment whose date is not the placeholder
                    ' and whose tipoRischio is above 1. For 2 to 4 it joins GiudizioMans items 4,
                    ' 1 and 2: 'idoneo', 'A', 'B' gives 'idoneo A, B', and an empty item 1 gives
                    ' 'idoneo B'. From 5 up a fixed phrase is used; otherwise the text stays
                    ' empty.
                    If recGiudizio.data <> #1/1/1900# Then
                        If recGiudizio.tipoRischio > 1 Then
                            If recGiudizio.tipoRischio < 5 Then
                                Dim sGiudiz As String() = recGiudizio.GiudizioMans

                                sScadenzario = sGiudiz(4)
                                If sGiudiz(1) <> "" Then sScadenzario &= " " & sGiudiz(1)
                                If sGiudiz(2) <> "" Then
                                    sScadenzario &= If(sGiudiz(1) <> "", ", ", " ") & sGiudiz(2)
                                End If
                            Else
                                sScadenzario = systemDB.get_VociLingua(9999, "assenza di rischi professionali")
                            End If
                        End If
                    End If

                    ' Lowercased so the judgment prints in small letters whatever case it was
                    ' stored in, like the mansione below.
                    sScadenzario = sScadenzario.ToLower

                    ' first forces one pass even when the judgment is empty, so every written
                    ' worker gets at least one row. The text wraps at 30 characters, and
                    ' continuation rows carry only slot 13.
                    Do While sScadenzario <> "" Or first
                        DividiRighe(sScadenzario, sGiudizio, 30)

                        actDetail.Reset(True)
                        actDetail.gruppo = numGruppo
                        numRiga += 1
                        actDetail.riga = numRiga
                        If first Then
                            first = False

                            actDetail.ore(10) = Left(strNome, 250)
                            ' A mansione equal to '@@@@@' leaves its column blank.
                            If recAnamLav.mansione <> "@@@@@" Then actDetail.ore(11) = Left(recAnamLav.mansione.ToLower, 250)
                            ' Period and visit text are joined with five spaces: period 12 gives
                            ' '12', five spaces, then the visit text.
                            sDataVisita = numRiga1.ToString & "     " & sLav
                            actDetail.ore(12) = Left(sDataVisita, 250)
                        End If

                        actDetail.ore(13) = Left(sGiudizio, 135)

                        actStampa.elencoRighe.Add(actDetail)
                    Loop

                    ' Blank row closing each worker's block.
                    actDetail.Reset(True)
                    actDetail.gruppo = numGruppo
                    numRiga += 1
                    actDetail.riga = numRiga
                    actStampa.elencoRighe.Add(actDetail)

                    ' With the permission, each worker also gets a row with the transmission-date
                    ' and worker labels, a blank row, a row with dotted lines in slots 10 and 12,
                    ' and another blank row.
                    If VersioniCustom.CustPermesso("relazione_allegatoA") Then
                        actDetail.Reset(True)
                        actDetail.gruppo = numGruppo
                        numRiga += 1
                        actDetail.riga = numRiga

                        actDetail.ore(2) = Left(systemDB.get_VociLingua(5657, "Data di trasmissione del giudizio al Lavoratore"), 135)
                        actDetail.ore(3) = Left(systemDB.get_VociLingua(4293, "Il lavoratore/La lavoratrice"), 100)

                        actStampa.elencoRighe.Add(actDetail)
                        actDetail.Reset(True)
                        actDetail.gruppo = numGruppo
                        numRiga += 1
                        actDetail.riga = numRiga
                        actStampa.elencoRighe.Add(actDetail)

                        actDetail.Reset(True)
                        actDetail.gruppo = numGruppo
                        numRiga += 1
                        actDetail.riga = numRiga

                        actDetail.ore(10) = Left(sTrattino, 135)
                        actDetail.ore(12) = Left(sTrattino, 135)

                        actStampa.elencoRighe.Add(actDetail)
                        actDetail.Reset(True)
                        actDetail.gruppo = numGruppo
                        numRiga += 1
                        actDetail.riga = numRiga
                        actStampa.elencoRighe.Add(actDetail)
                    End If
                End If
            Next

            ' Closing block under the permission, in this order: two blanks, then the date and
            ' signature labels. Next comes today's date in the current culture's short format
            ' beside the user's Timbro1, then Timbro2 below it. A blank row and a dotted signature
            ' line end the block.
            If VersioniCustom.CustPermesso("relazione_allegatoA") Then
                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actStampa.elencoRighe.Add(actDetail)
                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actStampa.elencoRighe.Add(actDetail)
                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga

                actDetail.ore(6) = Left(systemDB.get_VociLingua(4019, "Data"), 100)
                actDetail.ore(8) = Left(systemDB.get_VociLingua(4504, "Timbro e firma del Medico"), 135)

                actStampa.elencoRighe.Add(actDetail)

                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actDetail.ore(10) = Now.ToShortDateString
                actDetail.ore(12) = Left(actUser.Timbro1, 135)
                actStampa.elencoRighe.Add(actDetail)

                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actDetail.ore(12) = Left(actUser.Timbro2, 135)
                actStampa.elencoRighe.Add(actDetail)

                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actStampa.elencoRighe.Add(actDetail)

                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actDetail.ore(12) = Left(sTrattino, 135)
                actStampa.elencoRighe.Add(actDetail)
            End If

            ' Returns 1 on success; on any exception the message is shown and -1 is returned, and
            ' the rows already added stay in actStampa.
            riempiTab_Relazione_cap_06 = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Relazione_cap_06 = -1
        End Try
    End Function

    ''' <summary>
    ''' Appends the worker summary chapter: a title, a blank row and a heading, then six bullet
    ''' lines each preceded by a blank row, then one certificate block per worker.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_07(ByRef actStampa As Sytebex.Record_Stampa_Tes, _
                                                ByRef numRiga As Integer, _
                                                ByRef numGruppo As Integer, _
                                                ByVal codiceDitta As Integer, _
                                                ByVal lavoratoriDitta As List(Of Integer)) As Integer

        Dim actDetail As New FunzioniLoc.Record_Stampa_Det

        Dim k As Integer
        Dim sTrattino As String = "", sIntestazione As String = ""

        Dim codiceLav As Integer
        Dim codGruppo As Integer

        Try

            actDetail.Reset(True)
            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            actDetail.ore(29) = Left(systemDB.get_VociLingua(4488, "ALLEGATO 'B'"), 100)
            actStampa.elencoRighe.Add(actDetail)

            actDetail.Reset(True)
            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            actStampa.elencoRighe.Add(actDetail)


            actDetail.Reset(True)
            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            actDetail.ore(1) = Left(systemDB.get_VociLingua(4520, "Schede riepilogative dei lavoratori dell'Azienda"), 250)
            actStampa.elencoRighe.Add(actDetail)

            For k = 1 To 6
                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actStampa.elencoRighe.Add(actDetail)
                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                ' Entry 4520 + k, with k from 1 to 6, requests entries 4521 to 4526 with an empty
                ' default text, each indented and prefixed with a dash.
                actDetail.ore(1) = Left("      -  " & systemDB.get_VociLingua(4520 + k, ""), 250)
                actStampa.elencoRighe.Add(actDetail)
            Next


            For Each codiceLav In lavoratoriDitta
                ' Each worker gets a fresh group number before its rows are written.
                ' riempiTab_CertificatoIdoneita_Righe receives both counters ByRef and empty
                ' strings for the two transmission dates.
                numGruppo += 1
                codGruppo = riempiTab_CertificatoIdoneita_Righe(actStampa, numRiga, numGruppo, codiceLav, "", "")
            Next

            riempiTab_Relazione_cap_07 = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Relazione_cap_07 = -1
        End Try
    End Function

    ''' <summary>
    ''' Lets the user pick stored worker lists for the company in a modal dialog. It then copies the
    ''' rows of each chosen print into actStampa, giving each print its own group number and
    ''' renumbering its rows to continue numRiga.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_08(ByRef actStampa As Sytebex.Record_Stampa_Tes, _
                                            ByRef numRiga As Integer, _
                                            ByRef numGruppo As Integer, _
                                            ByVal codiceDitta As Integer) As Integer

        Dim actStampa2 As New Record_Stampa_Tes
        Dim codStampe As New List(Of Integer)
        Dim stampeElenco As New ElencoGen
        Dim actDetail As New FunzioniLoc.Record_Stampa_Det
        Dim sTrattino As String = "", sIntestazione As String = ""
        Dim unElenco As Integer, sStampa As New Record_Stampa_Det

        Try

            stampeElenco.tipoElenco = "Stampe_ElenchiLavoratori"
            stampeElenco.codice = codiceDitta
            stampeElenco.ShowDialog()

            ' The chosen codes are taken before the dialog is disposed; if nothing is chosen the
            ' list is empty and no rows are added.
            codStampe = stampeElenco.elencoCodici
            stampeElenco.Dispose()

            For Each unElenco In codStampe
                actStampa2 = archivioDB.Table_Stampa_Get(unElenco, True)
                ' Prints whose ID is not positive are skipped without using up a group number.
                If actStampa2.ID > 0 Then
                    numGruppo += 1
                    ' Rows keep their order and content; only gruppo and riga are overwritten, so
                    ' they follow on from the preceding chapter.
                    For Each sStampa In actStampa2.elencoRighe
                        sStampa.gruppo = numGruppo
                        numRiga += 1
                        sStampa.riga = numRiga
                        actStampa.elencoRighe.Add(sStampa)
                    Next
                End If
            Next

            riempiTab_Relazione_cap_08 = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Relazione_cap_08 = -1
        End Try
    End Function

    ''' <summary>
    ''' Appends the summary: a title and a blank row, then for each entry in sommario a numbered
    ''' line cut to 200 characters, followed by a blank row.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_09(ByRef actStampa As Sytebex.Record_Stampa_Tes, _
                                            ByRef numRiga As Integer, _
                                            ByRef numGruppo As Integer, _
                                            ByVal codiceDitta As Integer, _
                                            ByVal sommario() As String) As Integer


        Dim actDetail As New FunzioniLoc.Record_Stampa_Det
        Dim frase As String = "", indice As String = ""
        Dim i As Integer


        Try
            actDetail.Reset(True)
            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            actDetail.ore(29) = Left(systemDB.get_VociLingua(4421, "SOMMARIO"), 100)
            actStampa.elencoRighe.Add(actDetail)
            actDetail.Reset(True)
            actDetail.gruppo = numGruppo
            numRiga += 1
            actDetail.riga = numRiga
            actStampa.elencoRighe.Add(actDetail)


            ' An empty array has UBound -1, so only the title rows are written; a Nothing array
            ' makes UBound throw, ending with -1.
            For i = 0 To UBound(sommario)
                ' i + 1 is computed before concatenation because + binds tighter than &, so index
                ' 0 prints as '1. ' followed by the entry.
                frase = i + 1 & ". " & sommario(i)
                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actDetail.ore(1) = Left(frase, 200)
                actStampa.elencoRighe.Add(actDetail)
                actDetail.Reset(True)
                actDetail.gruppo = numGruppo
                numRiga += 1
                actDetail.riga = numRiga
                actStampa.elencoRighe.Add(actDetail)
            Next

            riempiTab_Relazione_cap_09 = 1
        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_Relazione_cap_09 = -1

        End Try
    End Function


    ''' <summary>
    ''' Fills a standalone fitness certificate: it sets the header texts and flags, then writes the
    ''' rows through riempiTab_CertificatoIdoneita_Righe. Here the counters start at 0, unlike
    ''' riempiTab_Relazione_cap_07, which passes the running report counters.
    ''' </summary>
    Private Function riempiTab_CertificatoIdoneita(ByRef actStampa As Record_Stampa_Tes, _
                                    ByVal codiceLav As Integer, _
                                    ByVal dataTrasmLavoratore As String, _
                                    ByVal dataTrasmDatoreLav As String) As Integer

        Dim sIntestazione() As String
        Dim numGruppo As Integer = 0
        Dim numRiga As Integer = 0


        Try
            ' GetIntestazione must return at least three lines; fewer raises an index error that
            ' ends with -1.
            sIntestazione = GetIntestazione(TipoStampa.lav_certificato)

            ' The title is a fixed prefix plus the label, cut to 50 characters, while testo(0)
            ' keeps up to 100 characters of the label alone.
            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.get_VociLingua(4001, "Certificato Medico di Idoneità"), 50)

            actStampa.testo(0) = Left(systemDB.get_VociLingua(4001, "Certificato Medico di Idoneità"), 100)
            actStampa.testo(20) = Left(sIntestazione(0), 100)
            actStampa.testo(21) = Left(sIntestazione(1), 100)
            actStampa.testo(22) = Left(sIntestazione(2), 100)

            ' A system parameter equal to 'S' sets an 'X' flag in testo(11) or testo(12); any
            ' other value leaves that slot unchanged.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoNumPag) = "S" Then
                actStampa.testo(12) = "X"
            End If

            ' The row writer's own result becomes this function's result.
            riempiTab_CertificatoIdoneita = riempiTab_CertificatoIdoneita_Righe(actStampa, numRiga, numGruppo, codiceLav, dataTrasmLavoratore, dataTrasmDatoreLav)

        Catch ex As Exception
            ExceptionMessage(ex)
            riempiTab_CertificatoIdoneita = -1
        End Try
    End Function

End Module
