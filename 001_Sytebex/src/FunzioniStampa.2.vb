' Builds the program's print documents and either previews them or sends them to the printer, then
' optionally saves them. The private stampa routine maps a print type to a localised title, a
' report file name and a riempiTab_ routine that fills a Record_Stampa_Tes. It then stamps the
' record's key fields and passes it to eseguiStampa. eseguiStampa writes the record to the system
' print tables and builds a selection formula on the new ID. It then opens the report class
' matching docKey(1), either in a Stampe child window of MainMenu or straight on the printer.
' After a successful print, stampa may ask for a description and insert the same record into the
' archive database, whose records the elenco and stampaArchiviata types load back through
' Table_Stampa_Get instead of filling a new one.
Partial Module FunzioniStampa

#Region "stampaDocumento"
    ''' <summary>
    ''' Predispone l'array per la stampa e la esegue
    ''' </summary>
    ''' <param name="subCodice">variabile facoltativa, passata come valore per stampare ad es una sola sottosezione della Cartella Saniarria e di Rischio (0=TUTTA la cartella)</param>
    Private Sub stampa(ByVal tipo As TipoStampa,
                       ByVal codice As Integer,
                       Optional ByVal subCodice As Integer = 0,
                       Optional ByVal flagAnteprima As Boolean = True,
                       Optional ByVal flagCanSave As Boolean = False,
                       Optional ByVal testo1 As String = "",
                       Optional ByVal testo2 As String = "",
                       Optional ByVal data1 As Date = #1/1/1900#,
                       Optional ByVal data2 As Date = #1/1/1900#,
                       Optional ByVal elencoCap() As Boolean = Nothing,
                       Optional ByVal elencoCodici As List(Of Integer) = Nothing,
                       Optional ByVal flagCanSave_descrizioneDefault As Boolean = False)

        ' Collects the header keys and rows for the report; for elenco and stampaArchiviata it is
        ' replaced wholesale by the record loaded from the archive.
        Dim datiStampa As New Record_Stampa_Tes
        Dim nomeReport As String = ""
        Dim tit As String = ""
        ' The worker's company code as text; the value "0" is treated as no company and leaves
        ' docKey(7) untouched.
        Dim codDitta As String = ""
        ' Decides whether the save step at the end runs; see the types that clear it below.
        Dim flagDescrizione As Boolean = False
        ' ID returned by eseguiStampa; a negative value means the print did not happen and nothing
        ' is saved.
        Dim idStampa As Integer = 0

        Try
            ' Starts as flagCanSave and is set to False by visita, esame, vaccinazione,
            ' sopralluogo, elenco, questionario, elencoGiudizi, elencoMansioni and
            ' stampaArchiviata, so only the remaining types can reach the save prompt.
            flagDescrizione = flagCanSave
            ' Called before any key is written, so every docKey set below starts from the reset
            ' state.
            datiStampa.Reset(True)

            ' First pass handles only the worker types: it fills docKey(5) to docKey(7) from the
            ' worker code before the type-specific fill, so the title step after each fill can
            ' append docKey(6). Company and list types leave these keys as the reset left them.
            Select Case tipo

                Case TipoStampa.lav_certificato,
                     TipoStampa.lav_librettoSanitario,
                     TipoStampa.lav_DOSP,
                     TipoStampa.lav_visita,
                     TipoStampa.lav_esame,
                     TipoStampa.lav_vaccinazione, TipoStampa.lav_cartellaSanitariaOld, TipoStampa.lav_cartellaSanitariaNew, TipoStampa.lav_diario
                    datiStampa.docKey(5) = codice.ToString
                    ' Every attribute lookup in this method passes #1/1/1900#, #1/1/1900#, "" and
                    ' 0 for the trailing parameters and varies only the attribute name and code.
                    datiStampa.docKey(6) = archivioDB.GetAttributo("L_nome", codice, #1/1/1900#, #1/1/1900#, "", 0)
                    codDitta = archivioDB.GetAttributo("L_codDitta", codice, #1/1/1900#, #1/1/1900#, "", 0)
                    ' Example: a worker whose L_codDitta reads "0" gets no docKey(7); a code of
                    ' "15" is stored as "15".
                    If codDitta <> "0" Then datiStampa.docKey(7) = codDitta

            End Select

            ' Second pass picks the title (get_VociLingua returns the text for the given id, with
            ' the Italian string as default), the report file and the fill routine. A fill routine
            ' returning a negative value ends the method silently, with no print and no message.
            Select Case tipo

                Case TipoStampa.lav_certificato
                    tit = systemDB.get_VociLingua(1061, "Certificato di Idoneità")
                    nomeReport = "certId.rpt"
                    ' Only the certificate passes testo1 and testo2 on to its fill routine.
                    If riempiTab_CertificatoIdoneita(datiStampa, codice, testo1, testo2) < 0 Then Return
                    ' The worker name is appended only when docKey(6) is not empty, e.g.
                    ' "Certificato di Idoneità - " followed by the name.
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.lav_librettoSanitario
                    tit = systemDB.get_VociLingua(9999, "Libretto sanitario")
                    nomeReport = "librSan.rpt"
                    If riempiTab_LibrettoSanitario(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.lav_DOSP
                    tit = systemDB.get_VociLingua(1063, "Documento Sanitario Personale")
                    nomeReport = "docSan.rpt"
                    If riempiTab_DOSP(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.lav_visita
                    ' Clearing the flag here means a visit is never offered for saving, even when
                    ' flagCanSave is True.
                    flagDescrizione = False
                    tit = systemDB.get_VociLingua(9999, "Visita")
                    nomeReport = "docSan.rpt"
                    If riempiTab_Visita(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.lav_esame
                    flagDescrizione = False
                    tit = systemDB.get_VociLingua(9999, "Esame")
                    nomeReport = "docSan.rpt"
                    If riempiTab_Esame(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.lav_vaccinazione
                    flagDescrizione = False
                    tit = systemDB.get_VociLingua(9999, "Vaccinazione")
                    nomeReport = "docSan.rpt"
                    If riempiTab_Vaccinazione(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                ' The old folder layout is the only worker type printed with cartSan.rpt; the new
                ' one uses docSan.rpt.
                Case TipoStampa.lav_cartellaSanitariaOld
                    tit = systemDB.get_VociLingua(9999, "Cartella sanitaria e di rischio")
                    nomeReport = "cartSan.rpt"
                    If riempiTab_CartellaOLD(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.lav_cartellaSanitariaNew
                    tit = systemDB.get_VociLingua(9999, "Cartella sanitaria e di rischio")
                    nomeReport = "docSan.rpt"
                    If riempiTab_CartellaNEW(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.lav_diario
                    tit = systemDB.get_VociLingua(9999, "Diario assistenziale")
                    nomeReport = "docSan.rpt"
                    If riempiTab_DiarioAssist(datiStampa, codice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                ' For company types codice is a company or department code: docKey(7) is set after
                ' the fill, overwriting whatever the fill wrote there. The name suffix is always
                ' appended, even when the attribute comes back empty.
                Case TipoStampa.ditta_relazione
                    tit = systemDB.get_VociLingua(9999, "Relazione")
                    nomeReport = "docSan.rpt"
                    ' data1, data2 and elencoCap reach the fill as the caller passed them, or as
                    ' #1/1/1900# and Nothing when omitted.
                    If riempiTab_Relazione(datiStampa, codice, data1, data2, elencoCap) < 0 Then Return
                    datiStampa.docKey(7) = codice.ToString
                    tit &= " - " & archivioDB.GetAttributo("D_nomeDittaReparto", codice, #1/1/1900#, #1/1/1900#, "", 0)

                Case TipoStampa.ditta_sopralluogo
                    flagDescrizione = False
                    tit = systemDB.get_VociLingua(9999, "Sopralluogo")
                    nomeReport = "docSan.rpt"
                    If riempiTab_Sopralluogo(datiStampa, codice) < 0 Then Return
                    datiStampa.docKey(7) = codice.ToString
                    tit &= " - " & archivioDB.GetAttributo("D_nomeDittaReparto", codice, #1/1/1900#, #1/1/1900#, "", 0)

                Case TipoStampa.ditta_registroEsposti_Elenco
                    tit = systemDB.get_VociLingua(9999, "Registro degli esposti")
                    nomeReport = "esposti.rpt"
                    ' The list version works from testo1 and elencoCodici instead of codice, and
                    ' sets neither docKey(7) nor a name suffix.
                    If riempiTab_RegEsposti_Elenco(datiStampa, testo1, elencoCodici) < 0 Then Return

                Case TipoStampa.ditta_registroEsposti_Registro
                    tit = systemDB.get_VociLingua(9999, "Registro degli esposti")
                    ' Only testo1 = "A" selects the general part; any other value, including the
                    ' empty default, prints the individual part B.
                    If testo1 = "A" Then
                        tit &= " - " & systemDB.get_VociLingua(9999, "Dati generali")
                        nomeReport = "regEspostiA.rpt"
                        If riempiTab_RegEsposti_Registro(datiStampa, codice, "A") < 0 Then Return
                    Else
                        tit &= " - " & systemDB.get_VociLingua(9999, "Dati individuali")
                        nomeReport = "regEspostiB.rpt"
                        If riempiTab_RegEsposti_Registro(datiStampa, codice, "B") < 0 Then Return
                    End If
                    datiStampa.docKey(7) = codice.ToString
                    tit &= " - " & archivioDB.GetAttributo("D_nomeDittaReparto", codice, #1/1/1900#, #1/1/1900#, "", 0)

                ' Part C uses the same fill routine as parts A and B, with "C" as the section
                ' letter.
                Case TipoStampa.ditta_registroEsposti_Annotazioni
                    tit = systemDB.get_VociLingua(9999, "Registro degli esposti")
                    nomeReport = "regEspostiC.rpt"
                    If riempiTab_RegEsposti_Registro(datiStampa, codice, "C") < 0 Then Return
                    datiStampa.docKey(7) = codice.ToString
                    tit &= " - " & archivioDB.GetAttributo("D_nomeDittaReparto", codice, #1/1/1900#, #1/1/1900#, "", 0)

                Case TipoStampa.elenco
                    flagDescrizione = False
                    ' Loads a stored record by its archive ID. Since the stamping step below is
                    ' skipped for this type, the report name and title come from the keys saved
                    ' with the record.
                    datiStampa = archivioDB.Table_Stampa_Get(codice, True)
                    ' An ID of zero or less means the record was not found; the user is warned and
                    ' nothing is printed.
                    If datiStampa.ID <= 0 Then
                        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Stampa non trovata"))
                        Return
                    End If

                Case TipoStampa.questionario
                    flagDescrizione = False
                    tit = systemDB.get_VociLingua(4567, "Questionario")
                    nomeReport = "librSan.rpt"
                    ' The questionnaire is the only type that passes subCodice on to its fill
                    ' routine, and it prints with librSan.rpt.
                    If riempiTab_Questionario(datiStampa, codice, subCodice) < 0 Then Return
                    If datiStampa.docKey(6) <> "" Then tit &= " - " & datiStampa.docKey(6)

                Case TipoStampa.elencoGiudizi
                    flagDescrizione = False
                    tit = systemDB.get_VociLingua(9999, "Elenco giudizi di idoneità")
                    nomeReport = "docSan.rpt"
                    If riempiTab_GiudiziDitta(datiStampa, codice) < 0 Then Return

                Case TipoStampa.elencoMansioni
                    flagDescrizione = False
                    tit = systemDB.get_VociLingua(9999, "Elenco mansioni")
                    nomeReport = "docSan.rpt"
                    If riempiTab_MansioniDitta(datiStampa, codice) < 0 Then Return

                ' Same load path as elenco: the stored record is printed again as it was saved.
                Case TipoStampa.stampaArchiviata
                    flagDescrizione = False
                    datiStampa = archivioDB.Table_Stampa_Get(codice, True)
                    If datiStampa.ID <= 0 Then
                        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Stampa non trovata"))
                        Return
                    End If

                ' An unlisted type returns without printing or any message.
                Case Else
                    Return

            End Select

            ' Stamps every freshly built record; loaded records keep their saved keys.
            If tipo <> TipoStampa.stampaArchiviata And tipo <> TipoStampa.elenco Then
                ' Stores the numeric value of the print type, not its name.
                datiStampa.docKey(0) = CShort(tipo).ToString
                ' eseguiStampa chooses the report class from this key, so nomeReport must match
                ' one of its cases, ignoring letter case.
                datiStampa.docKey(1) = nomeReport
                ' The current date in the culture's short date format, with no time part. The saved
                ' documents list reads docKey(2) back with CDate.
                datiStampa.docKey(2) = Now.ToShortDateString
                ' Example: "Visita - " plus the worker name, followed by the short date in
                ' brackets. This text also becomes the viewer's caption and the default save
                ' description.
                datiStampa.docKey(4) = tit & " (" & Now.ToShortDateString & ")"
            End If

            ' Printing comes before saving, so a failed or aborted print never reaches the
            ' archive.
            idStampa = eseguiStampa(datiStampa, flagAnteprima)
            If idStampa < 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Stampa abortita"))
                Return
            End If

            'salva
            If flagDescrizione Then
                ' With the default-description option the title is saved as is, with no prompt and
                ' no success or error message.
                If flagCanSave_descrizioneDefault Then
                    tit = datiStampa.docKey(4)
                Else
                    ' InputBox returns an empty string when the user cancels, and the check below
                    ' then skips saving.
                    tit = InputBox(systemDB.get_VociLingua(3786, "Descrizione documento"), systemDB.get_VociLingua(3785, "Salva documento di stampa"), datiStampa.docKey(4))
                End If
                If tit.Trim <> "" Then
                    ' The description is trimmed and cut to its first 100 characters, e.g. a
                    ' 130-character entry keeps characters 1 to 100.
                    datiStampa.docKey(4) = Left(tit.Trim, 100)
                    ' Saves to the archive database, separate from the system print tables that
                    ' eseguiStampa writes; a result above zero counts as success.
                    If archivioDB.Table_Stampa_Insert(datiStampa, True) > 0 Then
                        If Not flagCanSave_descrizioneDefault Then Messaggio(TipoMsg.Info, systemDB.get_VociLingua(2083, "Documento salvato con successo"))
                    Else
                        If Not flagCanSave_descrizioneDefault Then Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non salvato"))
                    End If
                End If
            End If

        Catch ex As Exception
            ' Any exception in building, printing or saving is shown to the user, and the method
            ' ends without saving.
            ExceptionMessage(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Esegue la stampa del documento, calcolando la formula
    ''' </summary>
    Private Function eseguiStampa(ByVal datiStampa As Record_Stampa_Tes, Optional ByVal flagAnteprima As Boolean = True) As Integer
        ' Holds the ID of the header row written to the system print tables; the selection formula
        ' and the return value are both built on it.
        Dim idStampa As Integer = 0
        Dim formula As String
        Dim pwdDb As String

        Try

            ' The reports read their data from these system tables, so the record has to be
            ' inserted before any report is opened; a result of zero or less aborts with -1.
            idStampa = systemDB.Table_Stampa_Insert(datiStampa)
            If idStampa <= 0 Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Errore nelle tabelle di stampa"))
                Return -1
            End If

            If datiStampa.elencoRighe.Count > 0 Then
                ' Example: with rows and idStampa 42 the formula is "({TestataGen.ID}=42) and
                ' ({RigheGen.testata}=42)". Without rows only the header is filtered, so no
                ' condition is placed on RigheGen.
                formula = "({TestataGen.ID}=" & idStampa.ToString & ") and ({RigheGen.testata}=" & idStampa.ToString & ")"
            Else
                formula = "({TestataGen.ID}=" & idStampa.ToString & ")"
            End If
            ' The same local database password is used for every report connection below.
            pwdDb = systemDB.getDbLocPwd

            ' Lowercasing makes the match case-insensitive, so a stored "docSan.rpt" selects the
            ' "docsan.rpt" case.
            Select Case datiStampa.docKey(1).ToLower

                ' Each case follows the same steps: create the report class and point its first
                ' data source connection to Sistema.mdb in the application folder with user Admin.
                ' It then either shows a viewer or prints directly.
                Case "cartsan.rpt"
                    Dim myreport As New cartSan
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    ' The preview opens a Stampe window as an MDI child of MainMenu, captioned
                    ' with docKey(4). The report is handed to the viewer and is not closed or
                    ' disposed here.
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        ' The calling thread is paused for five seconds before the selection
                        ' formula is applied; the direct-print branch pauses the same way.
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        ' Direct printing applies the formula to the report itself and prints one
                        ' uncollated copy of all pages (page range 0 to 0). It then closes and
                        ' disposes the report.
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' Same steps as above with the certId report class.
                Case "certid.rpt"
                    Dim myreport As New certId
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' Same steps with docSan, the report most print types in stampa select.
                Case "docsan.rpt"
                    Dim myreport As New docSan
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' Same steps with esposti, used for the list version of the exposed-workers
                ' register.
                Case "esposti.rpt"
                    Dim myreport As New esposti
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' Same steps with librSan, used by the health booklet and the questionnaire.
                Case "librsan.rpt"
                    Dim myreport As New librSan
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' None of the report names chosen in stampa is progr.rpt, so from stampa this case
                ' is reached only through a record loaded for elenco or stampaArchiviata.
                Case "progr.rpt"
                    Dim myreport As New progr
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' Same steps with regEspostiA, the general-data part of the register.
                Case "regespostia.rpt"
                    Dim myreport As New regEspostiA
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' Same steps with regEspostiB, the individual-data part.
                Case "regespostib.rpt"
                    Dim myreport As New regEspostiB
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' Same steps with regEspostiC, the annotations part.
                Case "regespostic.rpt"
                    Dim myreport As New regEspostiC
                    myreport.DataSourceConnections.Item(0).SetConnection("", My.Application.Info.DirectoryPath & "\Sistema.mdb", "Admin", pwdDb)
                    If flagAnteprima Then
                        Dim viewer As New Stampe
                        viewer.MdiParent = MainMenu
                        viewer.Text = datiStampa.docKey(4)
                        viewer.ReportViewer.ReportSource = myreport
                        Threading.Thread.Sleep(5000)
                        viewer.ReportViewer.ViewTimeSelectionFormula = formula
                        viewer.Show()
                    Else
                        Threading.Thread.Sleep(5000)
                        myreport.RecordSelectionFormula = formula
                        myreport.PrintToPrinter(1, False, 0, 0)
                        myreport.Close()
                        myreport.Dispose()
                    End If

                ' An unknown report name returns -1 after the record has already been inserted
                ' into the system tables; stampa then shows its aborted-print message.
                Case Else
                    Return -1

            End Select

            ' A positive ID here tells stampa that printing went ahead and that saving may follow.
            Return idStampa

        Catch ex As Exception
            ExceptionMessage(ex)
            ' Any exception, for example while opening the report or the printer, is reported here
            ' and turned into -1, so stampa treats it as an aborted print.
            Return -1
        End Try

    End Function

#End Region

End Module
