' Builds the rows of a worker's fitness certificate and appends them to a print record. The
' function first loads four records: the worker's registry data, work history, last judgment and
' last visit. Each one is found through a code returned by archivioDB.GetAttributo. It then adds a
' fixed sequence of sections: personal data, work data, the risk and protocol table, recent exams,
' conclusions, next due date and the doctor's stamp. Unless the certId_noFirmaUt permission holds,
' it also adds the transmission dates and the worker's declarations. Every row takes the caller's
' group and the next value of the shared numRiga counter, and optional sections print only when
' their system parameter is "N".
Imports Microsoft.Win32
Imports System.Media
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Security.Principal

Imports Sytebex.DbOpzioni
Imports System.Data.SqlClient
Imports GestioneDB

Partial Module FunzioniStampa

    ''' <summary>
    ''' Appends the certificate rows for worker codiceLav to actStampa.elencoRighe. numRiga is
    ''' ByRef, so the caller continues numbering after the last row added here; numGruppo is only
    ''' read. The two transmission dates are printed as given, and only when non-empty. Returns 1
    ''' when all rows were built and -1 when an exception was caught. On failure, rows already added
    ''' stay in the list and numRiga stays advanced.
    ''' </summary>
    Private Function riempiTab_CertificatoIdoneita_Righe(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, _
                                      ByRef numGruppo As Integer, ByVal codiceLav As Integer, _
                                      ByVal dataTrasmLavoratore As String, ByVal dataTrasmDatoreLav As String) As Integer
        Dim retVal As Integer
        Dim codiceDitta As Integer
        Dim nomeDitta As String
        Dim stResp As String
        Dim stFun As String
        Dim stData As String
        Dim stComune As String
        Dim intPeri As Integer
        Dim datVisita As Date
        Dim datUltimoAcc As String
        Dim elencoCodUltimiRep As List(Of Integer)
        Dim itemStampaDet As Record_Stampa_Det
        Dim recAnag As Record_Lav_Anagrafica
        Dim recAnamL As Record_Lav_AnamLav
        Dim codItem As Integer
        Dim recEsami As Record_Lav_Esami
        Dim datIniz As Date
        Dim indrEsame As Integer
        Dim maxEsami As Integer

        Dim strProxScad As String
        Dim recGiudizio As Record_Lav_Giudizi
        Dim recVisita As Record_Lav_Visite
        Dim itema As Integer
        Dim tmpDate As Date
        Dim mesi As Integer
        Dim datiUtente() As String
        Dim timbroMed() As String   '1- nome e cognome 2 - qualifica e indirizzo
        Dim dataGiudizio As Date


        retVal = 0
        recAnag = New Record_Lav_Anagrafica
        recEsami = New Record_Lav_Esami
        recGiudizio = New Record_Lav_Giudizi
        recVisita = New Record_Lav_Visite


        datUltimoAcc = ""

        stResp = ""
        nomeDitta = ""
        stFun = ""
        stData = ""
        stComune = ""
        codiceDitta = 0
        intPeri = 0
        itema = 0
        mesi = 0

        ' Reference date for the lookups: the current time, unless the last judgment carries a
        ' real date, which replaces it below.
        datVisita = Now()

        itemStampaDet = New Record_Stampa_Det


        Try
            ' nomeDitta and codiceDitta are reused as scratch here. GetAttributo returns text, and
            ' only numeric text is taken as the code of the record to load. Any other result
            ' resets the record instead, so later reads get its reset values.
            nomeDitta = archivioDB.GetAttributo("L_maxAnagr", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            If IsNumeric(nomeDitta) Then
                codiceDitta = CInt(nomeDitta)
                recAnag = archivioDB.Table_LavAnagrafica_Get(codiceDitta, False)
            Else
                recAnag.Reset(False)
            End If

            nomeDitta = archivioDB.GetAttributo("L_maxLav", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            If IsNumeric(nomeDitta) Then
                codiceDitta = CInt(nomeDitta)
                recAnamL = archivioDB.Table_LavAnamLav_Get(codiceDitta, False)
            Else
                recAnamL.Reset(False)
            End If

            nomeDitta = archivioDB.GetAttributo("L_codUltimoGiudizio", codiceLav, #1/1/1900#, #1/1/1900#, "", 0)
            If IsNumeric(nomeDitta) Then
                codiceDitta = CInt(nomeDitta)
                recGiudizio = archivioDB.Table_LavGiudizi_Get(codiceDitta, False)
            Else
                recGiudizio.Reset(False)
            End If

            ' #1/1/1900# marks a missing date throughout. With a dated judgment, both the visit
            ' lookup and the three-year exam window are anchored to that judgment instead of to
            ' now.
            If recGiudizio.data <> #1/1/1900# Then
                datVisita = recGiudizio.data
            End If

            nomeDitta = archivioDB.GetAttributo("L_codUltimaVisita", codiceLav, datVisita, #1/1/1900#, "", 0)
            If IsNumeric(nomeDitta) Then
                codiceDitta = CInt(nomeDitta)
                recVisita = archivioDB.Table_LavVisite_Get(codiceDitta, False)
            Else
                recVisita.Reset(False)
            End If

            ' dataGiudizio, the base for the next due date, is the last visit's date or else
            ' today. docKey(8) of the print record is filled only when a dated visit exists.
            If recVisita.data <> #1/1/1900# Then
                actStampa.docKey(8) = recVisita.data.ToString
                dataGiudizio = recVisita.data
            Else
                dataGiudizio = Now.Date
            End If

            ' The window starts on the same day and month three years before datVisita. For a 29
            ' February reference, DateSerial carries the missing day over to 1 March.
            datIniz = DateSerial(datVisita.Year - 3, datVisita.Month, datVisita.Day)                ' prendo 3 anni indietro
            ' Exam codes listed for the worker with datIniz as the date argument; they are read
            ' only if the last-exams section is shown.
            elencoCodUltimiRep = archivioDB.GetElencoCodici("ElencoEsamiLavoratorePerTipo", codiceLav, #1/1/1900#, datIniz, "", False)

            ' Every row follows the same pattern: Reset(True), the caller's group, the next
            ' numRiga, the text slots, then Add. Slot 29 carries each section heading. Slots 6 and
            ' 23, or 6 and 11, carry a label and its value. Texts are cut with Left to fixed
            ' widths.
            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(29) = Left(systemDB.VociLingua(4004, "Dati del lavoratore"), 135)
            actStampa.elencoRighe.Add(itemStampaDet)


            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(6) = Left(systemDB.VociLingua(4005, "Nome:"), 135)

            stResp = recAnag.nome & " (" & recAnag.sesso & ")"
            itemStampaDet.ore(23) = Left(stResp, 150)
            actStampa.elencoRighe.Add(itemStampaDet)

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(6) = Left(systemDB.VociLingua(4007, "Data di Nascita:"), 135)
            itemStampaDet.ore(11) = Left(recAnag.n_data.ToShortDateString, 135)
            actStampa.elencoRighe.Add(itemStampaDet)


            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(6) = Left(systemDB.VociLingua(4008, "Comune di Nascita:"), 135)
            stResp = recAnag.n_comune & " (" & recAnag.n_prov & ")"
            itemStampaDet.ore(23) = Left(stResp, 200)
            actStampa.elencoRighe.Add(itemStampaDet)

            ' Optional rows print only when their system parameter equals "N"; any other value
            ' hides them. This parameter gates the residence address row.
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoResidenza) = "N" Then
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                itemStampaDet.ore(6) = Left(systemDB.VociLingua(4009, "Indirizzo:"), 135)
                stResp = recAnag.res_indirizzo & " - " & recAnag.res_comune & " (" & recAnag.res_provincia & ")"
                itemStampaDet.ore(23) = Left(stResp, 200)
                actStampa.elencoRighe.Add(itemStampaDet)
            End If


            ' A row with no text, used as spacing before the next section.
            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            actStampa.elencoRighe.Add(itemStampaDet)


            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(29) = Left(systemDB.VociLingua(4010, "Dati lavorativi"), 135)
            actStampa.elencoRighe.Add(itemStampaDet)


            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(6) = Left(systemDB.VociLingua(4251, "Azienda/Reparto:"), 135)
            ' A linked company code is resolved to the company and department name through
            ' GetAttributo. With code 0, the free-text company description is printed instead.
            If recAnamL.codDitta <> 0 Then
                stResp = archivioDB.GetAttributo("D_nomeDittaReparto", recAnamL.codDitta, #1/1/1900#, #1/1/1900#, "", 0)
            Else
                stResp = recAnamL.descrDitta
            End If
            itemStampaDet.ore(23) = Left(stResp, 250)
            actStampa.elencoRighe.Add(itemStampaDet)

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(6) = Left(systemDB.VociLingua(4013, "Mansione:"), 135)
            itemStampaDet.ore(23) = Left(recAnamL.mansione, 200)
            actStampa.elencoRighe.Add(itemStampaDet)

            ' The contract type comes from the localized "Contratto" list, keyed by codContratto.
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoRapportoLav) = "N" Then
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                itemStampaDet.ore(6) = Left(systemDB.VociLingua(9999, "Rapporto di lavoro:"), 135)
                itemStampaDet.ore(23) = Left(systemDB.VociLinguaElenco("Contratto", recAnamL.codContratto), 200)
                actStampa.elencoRighe.Add(itemStampaDet)
            End If

            ' Hire date and start of the current task share one row. A missing (#1/1/1900#) date
            ' leaves its value slot empty while its label still prints.
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoDate) = "N" Then
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                itemStampaDet.ore(6) = Left(systemDB.VociLingua(4011, "Data Assunzione:"), 135)
                If recAnag.dataAssunzione <> #1/1/1900# Then
                    itemStampaDet.ore(11) = Left(recAnag.dataAssunzione.ToShortDateString, 135)
                End If
                itemStampaDet.ore(8) = Left(systemDB.VociLingua(4012, "Data Inizio Mansione Attuale:"), 135)
                If recAnamL.inizio <> #1/1/1900# Then
                    itemStampaDet.ore(13) = Left(recAnamL.inizio.ToShortDateString, 135)
                End If
                actStampa.elencoRighe.Add(itemStampaDet)
            End If

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            actStampa.elencoRighe.Add(itemStampaDet)

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            ' Table headings go in slots 2 and 3. The rows below put a risk in slot 4 and an exam
            ' with its period in slot 5.
            itemStampaDet.ore(2) = Left(systemDB.VociLingua(4014, "RISCHI LAVORAZIONE"), 135)
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoProtocollo) = "N" Then
                itemStampaDet.ore(3) = Left(systemDB.VociLingua(4552, "PROTOCOLLO SANITARIO (in mesi)"), 135)
            End If
            actStampa.elencoRighe.Add(itemStampaDet)

            ' Legend row explaining a period of 0, which the exam cells below print as "(0)".
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoProtocollo) = "N" Then
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                stResp = "[0] = " & systemDB.VociLingua(9999, "accertamento effettuato a discrezione del Medico Competente")
                itemStampaDet.ore(3) = Left(stResp, 135)
                actStampa.elencoRighe.Add(itemStampaDet)
            End If

            ' First pass over the 12 exam slots. It counts the non-empty ones and takes the period
            ' of the general medical visit, matched case-insensitively against "visita", "visita
            ' medica" or the localized name. If several slots match, the last one wins; mesi stays
            ' 0 when none does.
            maxEsami = 0
            For itema = 0 To 11
                If recAnamL.esami(itema) <> "" Then
                    maxEsami += 1
                    If recAnamL.esami(itema).ToLower = "visita" Or recAnamL.esami(itema).ToLower = "visita medica" Or recAnamL.esami(itema).ToLower = systemDB.VociLingua(4061, "Visita medica").ToLower Then
                        mesi = recAnamL.periodi(itema)
                    End If
                End If
            Next
            ' Table length: with the protocol shown, it is the larger of the exam count and the
            ' risk count, so both columns fit. With the protocol hidden, only risks print.
            ' Example: 3 exams and 5 risks give 5 rows, the first 3 of which also carry an exam.
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoProtocollo) = "N" Then
                If recAnamL.elencoRischi.Count > maxEsami Then
                    maxEsami = recAnamL.elencoRischi.Count
                End If
            Else
                maxEsami = recAnamL.elencoRischi.Count
            End If
            ' indrEsame walks the 12 exam slots only once across all rows of the table.
            indrEsame = 0
            ' Row n carries risk n-1 and the next non-empty exam slot, so gaps in esami never
            ' leave empty exam cells between filled ones. The exam column is filled only on the
            ' first 12 rows, while exam slots remain.
            For itema = 1 To maxEsami
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                If itema <= recAnamL.elencoRischi.Count Then
                    itemStampaDet.ore(4) = Left(recAnamL.elencoRischi(itema - 1).rischio, 145)
                End If
                ' indrEsame <= 11 keeps the later esami(indrEsame) read inside slots 0 to 11 once
                ' the last slot has been consumed.
                If itema <= 12 And indrEsame <= 11 Then
                    If systemDB(DbSistema.ParamType.SysBloccaCertificatoProtocollo) = "N" Then
                        ' VB's And evaluates both sides, so the loop stops at 11 to keep
                        ' esami(indrEsame) in range. If slot 11 is empty too, nothing is printed
                        ' and indrEsame stays there for the remaining rows.
                        While indrEsame < 11 And recAnamL.esami(indrEsame) = ""
                            indrEsame += 1
                        End While
                        If recAnamL.esami(indrEsame) <> "" Then
                            stResp = recAnamL.esami(indrEsame)
                            ' A period of -99 prints no number. Any other value is appended in
                            ' parentheses, so period 12 gives "name (12)".
                            If recAnamL.periodi(indrEsame) <> -99 Then
                                stResp = stResp & " (" & recAnamL.periodi(indrEsame).ToString & ")"
                            End If
                            itemStampaDet.ore(5) = Left(stResp, 145)
                            indrEsame += 1
                        End If
                    End If
                End If
                actStampa.elencoRighe.Add(itemStampaDet)
            Next itema
            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            actStampa.elencoRighe.Add(itemStampaDet)


            ' Last-exams section, covering the exams found for the three-year window. They print
            ' one per row or two per row, depending on the certId_noFirmaUt permission. An empty
            ' list leaves only the heading and the trailing blank row.
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoUltimiEsami) = "N" Then
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                itemStampaDet.ore(29) = Left(systemDB.VociLingua(4384, "Ultimi esami effettuati"), 100)
                actStampa.elencoRighe.Add(itemStampaDet)


                ' Under certId_noFirmaUt each exam takes its own row: date and type in slot 4,
                ' outcome in slot 5.
                If VersioniCustom.CustPermesso("certId_noFirmaUt") Then
                    ' carco gli esami individualmente
                    For Each codItem In elencoCodUltimiRep
                        itemStampaDet.Reset(True)
                        itemStampaDet.gruppo = numGruppo
                        numRiga += 1
                        itemStampaDet.riga = numRiga
                        recEsami = archivioDB.Table_LavEsami_Get(codItem, False)

                        stResp = recEsami.data.ToShortDateString & "  " & recEsami.tipo
                        itemStampaDet.ore(4) = Left(stResp, 135)

                        stResp = systemDB.VociLingua(4229, "Esito:")
                        ' The outcome is "Nella norma" when nellaNorma is "S". Otherwise it is the
                        ' first conclusion, followed by the second and third only when non-empty,
                        ' separated by spaces. When compatibile is "S", the compatibility note is
                        ' added in parentheses.
                        If recEsami.nellaNorma = "S" Then
                            stResp &= " " & systemDB.VociLingua(3209, "Nella norma")
                        Else
                            stResp &= " " & recEsami.conclusioni(0)
                            If recEsami.conclusioni(1) <> "" Then
                                stResp &= " " & recEsami.conclusioni(1)
                            End If
                            If recEsami.conclusioni(2) <> "" Then
                                stResp &= " " & recEsami.conclusioni(2)
                            End If
                        End If

                        If stResp <> "" Then
                            If recEsami.compatibile = "S" Then
                                stResp &= " (" & systemDB.VociLingua(4572, "compatibile con i rischi professionali") & ")"
                            End If
                        End If
                        itemStampaDet.ore(5) = Left(stResp, 135)

                        actStampa.elencoRighe.Add(itemStampaDet)
                    Next
                Else
                    ' Otherwise two exams share a row, in slots 4 and 5, and maxEsami is reused as
                    ' a 1-based cursor into the list. Example: 5 codes give rows (1,2), (3,4) and
                    ' (5, with slot 5 empty).
                    maxEsami = 1
                    While maxEsami <= elencoCodUltimiRep.Count
                        itemStampaDet.Reset(True)
                        itemStampaDet.gruppo = numGruppo
                        numRiga += 1
                        itemStampaDet.riga = numRiga
                        codItem = elencoCodUltimiRep.Item(maxEsami - 1)
                        recEsami = archivioDB.Table_LavEsami_Get(codItem, False)

                        stResp = recEsami.data.ToShortDateString & "  " & recEsami.tipo
                        itemStampaDet.ore(4) = Left(stResp, 135)

                        maxEsami += 1
                        If maxEsami <= elencoCodUltimiRep.Count Then
                            codItem = elencoCodUltimiRep.Item(maxEsami - 1)
                            recEsami = archivioDB.Table_LavEsami_Get(codItem, False)

                            stResp = recEsami.data.ToShortDateString & "  " & recEsami.tipo
                            itemStampaDet.ore(5) = Left(stResp, 135)

                            maxEsami += 1
                        End If
                        actStampa.elencoRighe.Add(itemStampaDet)
                    End While
                End If
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                actStampa.elencoRighe.Add(itemStampaDet)
            End If

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(29) = Left(systemDB.VociLingua(4021, "Conclusioni"), 135)
            actStampa.elencoRighe.Add(itemStampaDet)

            ' Opening sentence of the conclusions. It holds the visit type and, after "; ", the
            ' reason, both in parentheses. It ends with the visit date and a colon when the visit
            ' is dated.
            stResp = systemDB.VociLingua(4252, "Sulla base della visita")
            stResp += " ("
            If recVisita.tipo <> "" Then
                stResp += recVisita.tipo
            End If
            If recVisita.motivo <> "" Then
                stResp &= "; " & recVisita.motivo
            End If
            stResp &= ")" & " " & systemDB.VociLingua(4253, "effettuata in data") & " "
            If recVisita.data <> #1/1/1900# Then
                stResp &= recVisita.data.ToShortDateString & ":"
            End If
            ' Long text is split for printing. The loop ends only when DividiRighe leaves stResp
            ' empty, and each pass prints stData, cut to 145 characters, on its own row in slot 1.
            ' Every paragraph below uses the same pattern.
            While stResp <> ""
                DividiRighe(stResp, stData, 145)
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                itemStampaDet.ore(1) = Left(stData, 145)
                actStampa.elencoRighe.Add(itemStampaDet)
            End While

            ' Judgment lines print only when a dated judgment exists; the stamp and signature rows
            ' further down print either way.
            If recGiudizio.data <> #1/1/1900# Then
                ' tipoRischio chooses the lines. At 1 or below, only the GiudizioRI line prints.
                ' At 2 and 3, both the task line and the GiudizioRI line print. At 4, only the
                ' task line prints. At 5 and above, the absence-of-risks text prints.
                If recGiudizio.tipoRischio > 1 Then
                    If recGiudizio.tipoRischio < 5 Then
                        ' The task line is "- ", then element 3, then element 0. Element 1 follows
                        ' when non-empty. Element 2 follows after ", " when element 1 is present,
                        ' or after a space when it is not.
                        datiUtente = recGiudizio.GiudizioMans
                        stResp = "- " & datiUtente(3) & " " & datiUtente(0)       ' STRINGA DEL GIUDIZIO SPECIFICO
                        If datiUtente(1) <> "" Then
                            stResp &= " " & datiUtente(1)
                        End If
                        If datiUtente(2) <> "" Then
                            If datiUtente(1) <> "" Then
                                stResp &= ", "
                            Else
                                stResp &= " "
                            End If
                            stResp &= datiUtente(2)
                        End If
                    Else
                        stResp = systemDB.VociLingua(9999, "assenza di rischi professionali")
                    End If
                    While stResp <> ""
                        DividiRighe(stResp, stData, 145)
                        itemStampaDet.Reset(True)
                        itemStampaDet.gruppo = numGruppo
                        numRiga += 1
                        itemStampaDet.riga = numRiga
                        itemStampaDet.ore(1) = Left(stData, 145)
                        actStampa.elencoRighe.Add(itemStampaDet)
                    End While
                End If

                If recGiudizio.tipoRischio < 4 Then
                    datiUtente = recGiudizio.GiudizioRI
                    ' The GiudizioRI line is "- ", then element 2, then element 0, then element 1
                    ' after ": " when it is present.
                    stResp = "- " & datiUtente(2) & " " & datiUtente(0)       ' STRINGA DEL GIUDIZIO SPECIFICO
                    If datiUtente(1) <> "" Then
                        stResp &= ": " & datiUtente(1)
                    End If

                    While stResp <> ""
                        DividiRighe(stResp, stData, 145)
                        itemStampaDet.Reset(True)
                        itemStampaDet.gruppo = numGruppo
                        numRiga += 1
                        itemStampaDet.riga = numRiga
                        itemStampaDet.ore(1) = Left(stData, 145)
                        actStampa.elencoRighe.Add(itemStampaDet)
                    End While
                End If

                ' Judgment notes and visit notes each get a localized "Note" prefix and are
                ' wrapped like the other paragraphs.
                If recGiudizio.commenti <> "" Then
                    stResp = systemDB.VociLingua(9999, "Note giudizio") & ": " & recGiudizio.commenti
                    While stResp <> ""
                        DividiRighe(stResp, stData, 145)
                        itemStampaDet.Reset(True)
                        itemStampaDet.gruppo = numGruppo
                        numRiga += 1
                        itemStampaDet.riga = numRiga
                        itemStampaDet.ore(1) = Left(stData, 145)
                        actStampa.elencoRighe.Add(itemStampaDet)
                    End While
                End If

                If recVisita.data <> #1/1/1900# Then
                    If recVisita.note <> "" Then
                        stResp = systemDB.VociLingua(4560, "Note") & ": " & recVisita.note
                        While stResp <> ""
                            DividiRighe(stResp, stData, 145)
                            itemStampaDet.Reset(True)
                            itemStampaDet.gruppo = numGruppo
                            numRiga += 1
                            itemStampaDet.riga = numRiga
                            itemStampaDet.ore(1) = Left(stData, 145)
                            actStampa.elencoRighe.Add(itemStampaDet)
                        End While
                    End If

                End If

                ' Under certId_noFirmaUt, the visit conclusions are also printed as stored, for a
                ' dated visit whose conclusions are non-empty.
                If VersioniCustom.CustPermesso("certId_noFirmaUt") Then
                    If recVisita.data <> #1/1/1900# Then
                        If recVisita.conclusioni <> "" Then
                            stResp = recVisita.conclusioni
                            While stResp <> ""
                                DividiRighe(stResp, stData, 145)
                                itemStampaDet.Reset(True)
                                itemStampaDet.gruppo = numGruppo
                                numRiga += 1
                                itemStampaDet.riga = numRiga
                                itemStampaDet.ore(1) = Left(stData, 145)
                                actStampa.elencoRighe.Add(itemStampaDet)
                            End While
                        End If

                    End If
                End If
            End If

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            actStampa.elencoRighe.Add(itemStampaDet)

            ' Next due date, shown when its parameter is "N". The base is dataGiudizio plus the
            ' medical-visit period mesi from the protocol, or dataGiudizio itself when mesi is 0.
            If systemDB(DbSistema.ParamType.SysBloccaCertificatoProxScad) = "N" Then

                If mesi <> 0 Then
                    tmpDate = DateAdd(DateInterval.Month, CDbl(mesi), dataGiudizio)
                Else
                    tmpDate = dataGiudizio
                End If
                ' A stored due date for the medical visit, when GetAttributo returns a valid date,
                ' replaces the base when no period was added. Otherwise it wins only if it is
                ' earlier. Example: with period 12, a stored date 6 months after the visit is
                ' printed, while one 18 months after leaves the 12-month date. Non-date text
                ' leaves the computed date unchanged.
                strProxScad = archivioDB.GetAttributo("L_scadenzaProxAccertamento", codiceLav, #1/1/1900#, dataGiudizio, systemDB.VociLingua(4061, "Visita medica"), 0)
                If IsDate(strProxScad) Then
                    If tmpDate = dataGiudizio Then
                        tmpDate = CDate(strProxScad)
                    ElseIf CDate(strProxScad) < tmpDate Then
                        tmpDate = CDate(strProxScad)
                    End If
                End If
                stResp = systemDB.VociLingua(9999, "Scadenza visita medica successiva") & ": " & tmpDate.ToShortDateString
                stResp &= " " & systemDB.VociLingua(4259, "previa esecuzione degli accertamenti")
                stResp &= " " & systemDB.VociLingua(4260, "previsti dal protocollo sanitario")
                While stResp <> ""
                    DividiRighe(stResp, stData, 145)
                    itemStampaDet.Reset(True)
                    itemStampaDet.gruppo = numGruppo
                    numRiga += 1
                    itemStampaDet.riga = numRiga
                    itemStampaDet.ore(1) = Left(stData, 145)
                    actStampa.elencoRighe.Add(itemStampaDet)
                End While

                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                actStampa.elencoRighe.Add(itemStampaDet)
            End If

            ' Labels for the judgment date (slot 6) and the doctor's signature (slot 3). The next
            ' two rows carry the judgment date in slot 10 and the two stamp lines in slot 5.
            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(6) = Left(systemDB.VociLingua(5659, "Data di espressione del giudizio"), 135)
            itemStampaDet.ore(3) = Left(systemDB.VociLingua(4057, "Il Medico Addetto alla Sorveglianza Medica"), 100)
            actStampa.elencoRighe.Add(itemStampaDet)


            ' The stamp is looked up by the user who last modified the judgment, unless that value
            ' is empty or "@@@@@", in which case "xyz" is passed. Elements 0 and 1 are both read
            ' below, so GetTimbroMedico must return at least two.
            If recGiudizio.mod_user <> "" And recGiudizio.mod_user <> "@@@@@" Then
                timbroMed = systemDB.GetTimbroMedico(recGiudizio.mod_user)
            Else
                timbroMed = systemDB.GetTimbroMedico("xyz")
            End If

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            If recGiudizio.data <> #1/1/1900# Then
                itemStampaDet.ore(10) = Left(recGiudizio.data.ToShortDateString, 135)
            End If
            itemStampaDet.ore(5) = timbroMed(0)
            actStampa.elencoRighe.Add(itemStampaDet)

            itemStampaDet.Reset(True)
            itemStampaDet.gruppo = numGruppo
            numRiga += 1
            itemStampaDet.riga = numRiga
            itemStampaDet.ore(5) = timbroMed(1)     ' qualifica e indirizzo
            actStampa.elencoRighe.Add(itemStampaDet)

            ' Without certId_noFirmaUt, the certificate ends with the transmission blocks. The
            ' employer's block always prints. The worker's declarations and signature area print
            ' only when the worker-signature parameter is "N". Two blank rows follow in either
            ' case.
            If Not VersioniCustom.CustPermesso("certId_noFirmaUt") Then
                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                actStampa.elencoRighe.Add(itemStampaDet)

                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                itemStampaDet.ore(2) = Left(systemDB.VociLingua(5658, "Data di trasmissione del giudizio al Datore di Lavoro"), 135)
                actStampa.elencoRighe.Add(itemStampaDet)

                itemStampaDet.Reset(True)
                itemStampaDet.gruppo = numGruppo
                numRiga += 1
                itemStampaDet.riga = numRiga
                ' The employer transmission date is printed as received, cut to 135 characters;
                ' its row is still added when the date is empty.
                If dataTrasmDatoreLav <> "" Then
                    itemStampaDet.ore(10) = Left(dataTrasmDatoreLav, 135)
                End If
                actStampa.elencoRighe.Add(itemStampaDet)

                If systemDB(DbSistema.ParamType.SysBloccaCertificatoFirmaLav) = "N" Then
                    itemStampaDet.Reset(True)
                    itemStampaDet.gruppo = numGruppo
                    numRiga += 1
                    itemStampaDet.riga = numRiga
                    actStampa.elencoRighe.Add(itemStampaDet)

                    ' The worker declaration joins several localized fragments with spaces,
                    ' includes the worker's name from the registry record, and is then wrapped
                    ' into 145-character rows.
                    stResp = systemDB.VociLingua(4245, "Il/La sottoscritto/a") & " " & recAnag.nome
                    stResp &= " " & systemDB.VociLingua(5327, "dichiara di avere correttamente riferito al medico la propria anamnesi")
                    stResp &= " " & systemDB.VociLingua(5328, "e di avere preso visione di quanto a proposito riportato nella cartella informatizzata.")
                    stResp &= " " & systemDB.VociLingua(5326, "Dichiara inoltre di avere ricevuto copia del presente certificato e di essere stato informato/a sul")
                    stResp &= " " & systemDB.VociLingua(5329, "significato ed i risultati degli accertamenti sanitari effettuati. Dichiara infine di essere a")
                    stResp &= " " & systemDB.VociLingua(4248, "conoscenza della possibilità di ricorrere (entro 30 giorni) avverso il giudizio di")
                    stResp &= " " & systemDB.VociLingua(5330, "idoneità all'Organo di Vigilanza competente")
                    stResp &= " " & systemDB.VociLingua(5821, "o al Ministero del lavoro e delle politiche sociali (per idoneità a radiazioni ionizzanti)") & "."
                    While stResp <> ""
                        DividiRighe(stResp, stData, 145)
                        itemStampaDet.Reset(True)
                        itemStampaDet.gruppo = numGruppo
                        numRiga += 1
                        itemStampaDet.riga = numRiga
                        itemStampaDet.ore(1) = Left(stData, 145)
                        actStampa.elencoRighe.Add(itemStampaDet)
                    End While

                    ' Data-processing consent paragraph, built from localized fragments and
                    ' wrapped the same way.
                    stResp = systemDB.VociLingua(4378, "Consapevole della finalità della raccolta informatizzata dei suoi dati, acconsente, ai sensi")
                    stResp &= " " & systemDB.VociLingua(5188, "del DLgs n.196/2003 e del Regolamento UE 2016/679 (GDPR)")
                    stResp &= " ," & systemDB.VociLingua(5820, "al loro trattamento per la gestione della sorveglianza sanitaria")
                    stResp &= " " & systemDB.VociLingua(4380, "e per fini statistici di ricerca, in questo caso resi anonimi.")
                    While stResp <> ""
                        DividiRighe(stResp, stData, 145)
                        itemStampaDet.Reset(True)
                        itemStampaDet.gruppo = numGruppo
                        numRiga += 1
                        itemStampaDet.riga = numRiga
                        itemStampaDet.ore(1) = Left(stData, 145)
                        actStampa.elencoRighe.Add(itemStampaDet)
                    End While

                    itemStampaDet.Reset(True)
                    itemStampaDet.gruppo = numGruppo
                    numRiga += 1
                    itemStampaDet.riga = numRiga
                    actStampa.elencoRighe.Add(itemStampaDet)

                    ' Worker-side labels: transmission date in slot 2 and worker signature in slot
                    ' 3. The next row carries dataTrasmLavoratore in slot 10 when it is given.
                    itemStampaDet.Reset(True)
                    itemStampaDet.gruppo = numGruppo
                    numRiga += 1
                    itemStampaDet.riga = numRiga
                    itemStampaDet.ore(2) = Left(systemDB.VociLingua(5657, "Data di trasmissione del giudizio al Lavoratore"), 135)
                    itemStampaDet.ore(3) = Left(systemDB.VociLingua(4293, "Il lavoratore/La lavoratrice"), 100)
                    actStampa.elencoRighe.Add(itemStampaDet)

                    itemStampaDet.Reset(True)
                    itemStampaDet.gruppo = numGruppo
                    numRiga += 1
                    itemStampaDet.riga = numRiga
                    If dataTrasmLavoratore <> "" Then
                        itemStampaDet.ore(10) = Left(dataTrasmLavoratore, 135)
                    End If
                    actStampa.elencoRighe.Add(itemStampaDet)
                End If

                ' Two trailing blank rows close the certificate whenever the transmission blocks
                ' are printed.
                For itema = 0 To 1
                    itemStampaDet.Reset(True)
                    itemStampaDet.gruppo = numGruppo
                    numRiga += 1
                    itemStampaDet.riga = numRiga
                    actStampa.elencoRighe.Add(itemStampaDet)
                Next
            End If

            ' Reached only when every row was built. retVal never stays 0, since the Catch sets it
            ' to -1.
            retVal = 1

        Catch ex As Exception
            ' ExceptionMessage reports the error. Rows already appended and the advanced numRiga
            ' are not rolled back.
            ExceptionMessage(ex)
            retVal = -1
        End Try

        Return retVal
    End Function

End Module
