' Builds the print data for two reports. riempiTab_Sopralluogo loads one site inspection and fills
' the header fields of the Record_Stampa_Tes it receives by reference. It then appends a fixed
' sequence of detail rows to elencoRighe, all in group 0 and numbered 1, 2, 3 in order, wrapping
' long texts at 145 characters through DividiRighe. It returns 1 on success, and -1 when the visit
' date is unset or an exception occurs. ProgrammazioneAnnuale asks for a year and groups the
' "ProgrAnno" rows into one page per month, then hands the result to stampaElenco. It shows a
' message instead when no month has rows, and drives the main menu progress bar, which its Finally
' block deactivates on every path.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Module FunzioniStampa

    ''' <summary>
    ''' Returns 1 when actStampa has been filled and -1 when it has not. The caller must check the
    ''' result, because on -1 actStampa may hold only the rows added before the failure.
    ''' </summary>
    Private Function riempiTab_Sopralluogo(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes, ByVal codiceSopralluogo As Integer) As Integer

        Dim recordSopralluogo As New Record_Ditte_Sopralluoghi
        Dim recordSopr As FunzioniLoc.Record_Stampa_Det = Nothing
        Dim reparto As String = ""
        ' The stamp lines are read by index 0 and 1 near the end of the method, so the returned
        ' array needs at least two elements; a shorter one throws, is caught, and gives -1.
        Dim elencoTimbriMedico() As String

        ' Every added row takes the next value of this counter, so row numbers stay consecutive in
        ' the order rows are added; nGruppo stays 0 throughout.
        Dim nRigheStampa As Integer = 0
        Dim nGruppo As Integer = 0
        Dim indice As Integer
        Dim result As Integer

        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim elencoDitte() As String
        Dim stringaFirma As String = ""
        Dim utente As String = ""

        Try
            ' Crea linea per firme
            For indice = 1 To 50
                ' After the loop, stringaFirma is a run of 50 dots; it is printed alone as the
                ' stamp's signature line before being rebuilt into the three-part signature line
                ' further down.
                stringaFirma = stringaFirma & "."
            Next


            'se data visita è vuota
            recordSopralluogo = FunzioniLoc.archivioDB.Table_DitteSopralluoghi_Get(codiceSopralluogo, False)
            ' A visit date equal to 1/1/1900 marks the visit date as empty, so the method returns
            ' -1 before touching actStampa.
            If recordSopralluogo.dataVisita = #1/1/1900# Then
                result = -1
                Return result
            End If

            'controlla utente
            If recordSopralluogo.mod_user <> "" And recordSopralluogo.mod_user <> "@@@@@" Then
                ' The stamp and user name are looked up only when mod_user is non-empty and not
                ' the "@@@@@" marker; otherwise the stamp is fetched with "xyz" and the
                ' responsible-person line shows the label alone.
                elencoTimbriMedico = FunzioniLoc.systemDB.GetTimbroMedico(recordSopralluogo.mod_user)
                utente = FunzioniLoc.systemDB.GetUserName(recordSopralluogo.mod_user)
            Else
                elencoTimbriMedico = FunzioniLoc.systemDB.GetTimbroMedico("xyz")
                utente = ""
            End If
            ' This value is appended to the company label on the fifth detail row, after the label
            ' fetched with code 4392.
            reparto = FunzioniLoc.archivioDB.GetAttributo("D_nomeDittaReparto", recordSopralluogo.codDitta, #1/1/1900#, #1/1/1900#, "", 0)


            ' Indexes 0 to 2 are read just below, so the header lookup must return at least three
            ' entries, or the Catch turns the call into -1.
            elencoDitte = GetIntestazione(FunzioniStampa.TipoStampa.ditta_sopralluogo)


            ''''''''''''''''''''''''''''''''''''''''''''''
            ' Compila campi
            ''''''''''''''''''''''''''''''''''''''''''''''

            actStampa.titolo = VB.Left("Soltevik 2000 NE - " & FunzioniLoc.systemDB.get_VociLingua(9999, "Sopralluogo"), 50)
            actStampa.testo(20) = VB.Left(elencoDitte(0), 100)
            actStampa.testo(21) = VB.Left(elencoDitte(1), 100)
            actStampa.testo(22) = VB.Left(elencoDitte(2), 100)
            ' When the system parameter SysBloccaDataStampa is "S", testo(11) is set to "X";
            ' otherwise it is left as the caller supplied it.
            If FunzioniLoc.systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If


            ''''''''''''''''''''''''''''''''''''''''''''
            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            ' Column 13 of the second row carries the visit date in the short date format of the
            ' current culture.
            recordSopr.ore(13) = recordSopralluogo.dataVisita.ToShortDateString
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            recordSopr.ore(0) = VB.Left(FunzioniLoc.systemDB.get_VociLingua(4391, ""), 200)
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            recordSopr.ore(1) = VB.Left(FunzioniLoc.systemDB.get_VociLingua(4392, "") & " " & reparto, 200) ' Ditta
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            actStampa.elencoRighe.Add(recordSopr)

            str1 = FunzioniLoc.systemDB.get_VociLingua(4393, "") & " " & utente
            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            recordSopr.ore(1) = VB.Left(str1, 200) ' responsabile
            actStampa.elencoRighe.Add(recordSopr)


            ' The four labels, the visit date and unitaProd are joined into one string. The loop
            ' below slices it into rows of at most 145 characters.
            str1 = FunzioniLoc.systemDB.get_VociLingua(4394, "") & " " & FunzioniLoc.systemDB.get_VociLingua(4395, "") & " " & _
                FunzioniLoc.systemDB.get_VociLingua(4396, "") & " " & recordSopralluogo.dataVisita.ToShortDateString & " " & _
                FunzioniLoc.systemDB.get_VociLingua(4397, "") & " " & recordSopralluogo.unitaProd & " "
            ' The loop ends only once DividiRighe has emptied str1, taking one slice into str2 per
            ' call, so each call must shorten str1 or the loop never stops. The Left(…, 145) trims
            ' any slice that is still too long.
            While str1 <> ""
                DividiRighe(str1, str2, 145)
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(str2, 145)
                actStampa.elencoRighe.Add(recordSopr)
            End While

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            ' This row holds the column headings for the department/observation table that
            ' follows, using ore(2) and ore(3), while the data rows use ore(4) and ore(5).
            recordSopr.ore(2) = VB.Left(FunzioniLoc.systemDB.get_VociLingua(4400, ""), 200) ' reparto
            recordSopr.ore(3) = VB.Left(FunzioniLoc.systemDB.get_VociLingua(4401, ""), 200) ' OSSERVAZIONI
            actStampa.elencoRighe.Add(recordSopr)


            ' Exactly six pairs, indexes 0 to 5, are printed even when some are empty, so reparto
            ' and osserva must each have at least six elements.
            For indice = 0 To 5
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(4) = VB.Left(recordSopralluogo.reparto(indice), 200)
                recordSopr.ore(5) = VB.Left(recordSopralluogo.osserva(indice), 200)
                actStampa.elencoRighe.Add(recordSopr)
            Next

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            actStampa.elencoRighe.Add(recordSopr)

            ' Each of the six bulleted sections below starts with "- ", a label and the record's
            ' text. It is wrapped with the same 145-character loop, so a long note takes several
            ' consecutive rows and an empty one still prints the label.
            str1 = "- " & FunzioniLoc.systemDB.get_VociLingua(4402, "") & " " & recordSopralluogo.accompagnato
            While str1 <> ""
                DividiRighe(str1, str2, 145)
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(str2, 145)
                actStampa.elencoRighe.Add(recordSopr)
            End While

            str1 = "- " & FunzioniLoc.systemDB.get_VociLingua(3794, "") & ": " & recordSopralluogo.partecipanti
            While str1 <> ""
                DividiRighe(str1, str2, 145)
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(str2, 145)
                actStampa.elencoRighe.Add(recordSopr)
            End While

            str1 = "- " & FunzioniLoc.systemDB.get_VociLingua(3795, "") & " " & FunzioniLoc.systemDB.get_VociLingua(3799, "") & ": " & recordSopralluogo.modifiche
            While str1 <> ""
                DividiRighe(str1, str2, 145)
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(str2, 145)
                actStampa.elencoRighe.Add(recordSopr)
            End While

            str1 = "- " & FunzioniLoc.systemDB.get_VociLingua(3796, "") & ": " & recordSopralluogo.igiene
            While str1 <> ""
                DividiRighe(str1, str2, 145)
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(str2, 145)
                actStampa.elencoRighe.Add(recordSopr)
            End While


            str1 = "- " & FunzioniLoc.systemDB.get_VociLingua(3797, "") & ": " & recordSopralluogo.condizioni
            While str1 <> ""
                DividiRighe(str1, str2, 145)
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(str2, 145)
                actStampa.elencoRighe.Add(recordSopr)
            End While

            str1 = "- " & FunzioniLoc.systemDB.get_VociLingua(3798, "") & ": " & recordSopralluogo.aggiornamenti
            While str1 <> ""
                DividiRighe(str1, str2, 145)
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(str2, 145)
                actStampa.elencoRighe.Add(recordSopr)
            End While

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            ' This label and the two stamp lines are cut to 100 characters, half the 200 allowed
            ' for most other text rows.
            recordSopr.ore(3) = VB.Left(FunzioniLoc.systemDB.get_VociLingua(4374, ""), 100)
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            ' The two stamp lines come from the earlier GetTimbroMedico call, either for mod_user
            ' or for the "xyz" fallback.
            recordSopr.ore(5) = VB.Left(elencoTimbriMedico(0), 100)
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            recordSopr.ore(5) = VB.Left(elencoTimbriMedico(1), 100)
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            actStampa.elencoRighe.Add(recordSopr)

            recordSopr.Reset(True)
            recordSopr.gruppo = nGruppo
            nRigheStampa = nRigheStampa + 1
            recordSopr.riga = nRigheStampa
            recordSopr.ore(5) = VB.Left(stringaFirma, 100)
            actStampa.elencoRighe.Add(recordSopr)

            stringaFirma = FunzioniLoc.systemDB.get_VociLingua(4405, "") & stringaFirma & "    " & FunzioniLoc.systemDB.get_VociLingua(4406, "") & _
                            stringaFirma & "    " & FunzioniLoc.systemDB.get_VociLingua(4407, "") & stringaFirma
            ' Three times, a blank spacer row is followed by the signature line, giving six rows
            ' that end the report.
            For indice = 1 To 3
                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                actStampa.elencoRighe.Add(recordSopr)

                recordSopr.Reset(True)
                recordSopr.gruppo = nGruppo
                nRigheStampa = nRigheStampa + 1
                recordSopr.riga = nRigheStampa
                recordSopr.ore(1) = VB.Left(stringaFirma, 200)
                actStampa.elencoRighe.Add(recordSopr)
            Next

            result = 1
        Catch ex As Exception
            ' Any failure, including an index out of range on the header or stamp arrays, is
            ' reported to the user and turns into -1.
            FunzioniGen.ExceptionMessage(ex)
            result = -1
        End Try

        Return result
    End Function


    Friend Sub ProgrammazioneAnnuale()
        Dim dtbElenco As DataTable
        Dim myRecord As New FunzioniLoc.Record_ElencoStampa_Tes
        Dim codiceStampa As Integer
        Dim myRecordDett As New FunzioniLoc.Record_ElencoStampa_Det
        Dim elemento As String
        Dim workstr As String
        Dim dataRow As DataRow
        Dim arrayStr() As String
        Dim indice As Integer

        elemento = ""
        codiceStampa = 0
        workstr = ""
        Try
            ' InputAnno returns the chosen year; 0 means no year was given, and the Sub leaves
            ' before the progress bar is activated.
            codiceStampa = InputAnno(True)
            If codiceStampa = 0 Then
                Exit Sub
            End If

            MainMenu.ProgressBar_Attiva(151, 50, False, "", False)
            MainMenu.ProgressBar_Incrementa()

            ' The year is left-padded with zeros to four characters before querying: 2024 stays
            ' "2024", 95 becomes "0095".
            workstr = VB.Right("0000" & codiceStampa.ToString, 4)
            dtbElenco = archivioDB.GetDataTable("ProgrAnno", workstr, 0, #1/1/1900#)
            MainMenu.ProgressBar_Incrementa()


            '''''''''''''''''''''''''''''''''''''''''''
            '   Definisce testata
            '''''''''''''''''''''''''''''''''''''''''''
            myRecord.Reset(False)
            myRecord.tipo = "progAnno"
            ' Two columns are declared, matching the two-element arrays added per row below.
            myRecord.numColonne = 2
            myRecord.titolo = FunzioniLoc.systemDB.get_VociLingua(5223, "Programma annuale")
            elemento = FunzioniLoc.systemDB.get_VociLingua(3770, "Estrazione del") & " " & Now.Date.ToShortDateString
            myRecord.righeTestata.Add(elemento)
            elemento = FunzioniLoc.systemDB.get_VociLingua(3771, "Archivio") & ": " & FunzioniLoc.archivioDB.NomeArchivioSenzaPath
            myRecord.righeTestata.Add(elemento)
            elemento = FunzioniLoc.systemDB.get_VociLingua(5225, "Anno") & ": " & codiceStampa.ToString
            myRecord.criteriSel.Add(elemento)

            ''''''''''''''''''''''''''''''''''''''''''''''
            '   Definisce pagine/righe
            ''''''''''''''''''''''''''''''''''''''''''''''
            For indice = 1 To 12
                ' The detail record is reset for each month. Then the whole table is scanned
                ' again, so every row is checked twelve times, and a row lands only in the month
                ' equal to its "Mese" value.
                myRecordDett.Reset(False)
                For Each dataRow In dtbElenco.Rows
                    If CInt(dataRow("Mese")) = indice Then
                        ' ReDim arrayStr(1) creates a new two-element array for every row, so
                        ' earlier rows already in righeElenco are not overwritten. Only element 0
                        ' is filled, with DittaReparto.
                        ReDim arrayStr(1)
                        arrayStr(0) = dataRow.Item("DittaReparto")
                        myRecordDett.righeElenco.Add(arrayStr)
                    End If
                Next
                If myRecordDett.righeElenco.Count > 0 Then
                    ' The heading is the upper-cased month name, the year and the row count in
                    ' brackets. For example, three rows in month 3 of 2024 give "<MONTH NAME> 2024
                    ' (3)".
                    myRecordDett.intestazioneElenco = FunzioniLoc.systemDB.get_VociLinguaElenco("NomeMese", indice).ToUpper & " " & codiceStampa.ToString
                    myRecordDett.intestazioneElenco = myRecordDett.intestazioneElenco & "   (" & myRecordDett.righeElenco.Count.ToString & ")"
                    ' Months without any matching row add no page, so a year with data in two
                    ' months produces a two-page list.
                    myRecord.pagineRighe.Add(myRecordDett)
                End If
            Next

            MainMenu.ProgressBar_Incrementa()

            ' When every month was empty, no report is printed and the message fetched with code
            ' 5226 is shown instead.
            If myRecord.pagineRighe.Count > 0 Then
                stampaElenco(myRecord, True, False)
            Else
                Call FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, FunzioniLoc.systemDB.get_VociLingua(5226, "Nessuna prestazione prevista"))
            End If

            MainMenu.ProgressBar_Incrementa()
            ' Exit Sub inside Try still runs the Finally block, so the progress bar is always
            ' deactivated.
            Exit Sub

        Catch ex As Exception
            Call FunzioniGen.ExceptionMessage(ex)

        Finally
            ' This runs on every exit path, including the early exit when no year is given, when
            ' ProgressBar_Attiva was never called.
            MainMenu.ProgressBar_Disattiva()

        End Try
    End Sub


End Module
