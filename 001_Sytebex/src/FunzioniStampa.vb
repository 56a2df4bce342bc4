' Prints reports through a shared print record and a progress bar shown on the main menu.
' stampaElenco and stampaProgrammazione fill a FunzioniLoc.Record_Stampa_Tes with a riempiTab_
' function, set its docKey slots and hand it to eseguiStampa. stampaSingola and stampaMultipla
' collect extra inputs from the user and then call stampa, once or once per resolved code. Every
' entry point turns the progress bar off in its Finally block, so early Return or Exit Sub paths
' also clear it. Exceptions are shown with ExceptionMessage and are not rethrown.
Imports CrystalDecisions.Shared
Imports GestioneDB
Partial Module FunzioniStampa

    Public Const glb_titolo As String = "Soltevik 2000 NE"

#Region "Elenco"
    ''' <summary>
    ''' Prints a list through docSan.rpt. When flagCanSave is set and the print did not fail, it
    ''' offers to archive the document under a user-edited description.
    ''' </summary>
    Friend Sub stampaElenco(actElenco As FunzioniLoc.Record_ElencoStampa_Tes, Optional flagAnteprima As Boolean = True, Optional flagCanSave As Boolean = False)
        Dim recStampa As New FunzioniLoc.Record_Stampa_Tes
        Dim esitoStampa As Integer
        Dim nomeReport As String = ""
        Dim titoloBackup As String = ""

        'Reset dello stato della ProgressBar
        Try
            recStampa.Reset(True)
            ' The bar is started before the DataTable is filled, so it stays visible during the
            ' load.
            MainMenu.ProgressBar_Attiva(1000, 10, False, "", False)

            'Stampa
            titoloBackup = actElenco.titolo
            nomeReport = "docSan.rpt"

            'riempimento DataTable
            If (riempiTab_Elenco(recStampa, actElenco)) < 0 Then
                Return
            End If

            ' CShort turns the enum into its numeric value, so slot 0 holds a number such as "3"
            ' and not the member name. Slot 3 is never set here. Slot 4 becomes the title followed
            ' by the short date in brackets.
            recStampa.docKey(0) = CShort(TipoStampa.elenco).ToString
            recStampa.docKey(1) = nomeReport
            recStampa.docKey(2) = Now.ToShortDateString
            recStampa.docKey(4) = titoloBackup & " (" & Now.ToShortDateString & ")"

            esitoStampa = eseguiStampa(recStampa, flagAnteprima)

            ' A negative result from eseguiStampa is treated as an aborted print, and the save
            ' step is skipped.
            If esitoStampa < 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Stampa abortita"))
                Return
            Else
                './Salvataggio documento stampa (dialogo salvataggio)
                If flagCanSave Then
                    ' The dialog's default is the description from slot 4. InputBox returns an
                    ' empty string when cancelled, and the blank check treats that as "do not
                    ' save".
                    titoloBackup = InputBox(systemDB.VociLingua(3786, "Descrizione documento"), systemDB.VociLingua(3785, "Salva documento di stampa"), recStampa.docKey(4))
                    If Not (titoloBackup.Trim = "") Then
                        ' The trimmed description is cut to 100 characters before it is stored.
                        recStampa.docKey(4) = Left(titoloBackup.Trim, 100)
                        ' Only a positive return from the insert is reported as success.
                        If (archivioDB.Table_Stampa_Insert(recStampa, True)) > 0 Then
                            Messaggio(TipoMsg.Info, systemDB.VociLingua(2083, "Documento salvato con successo"))
                        Else
                            Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

#End Region

#Region "Programmazione"
    ''' <summary>
    ''' Follows the same steps as stampaElenco, but with a fixed localized title and progr.rpt.
    ''' flagCambiaPagina is passed through to riempiTab_Programmazione, and there is no save option.
    ''' </summary>
    Sub stampaProgrammazione(ByVal actProgrammazione As FunzioniLoc.Record_Programmazione_Tes, ByVal flagCambiaPagina As Boolean, Optional flagAnteprima As Boolean = True)
        Dim recStampa As New FunzioniLoc.Record_Stampa_Tes
        Dim esitoStampa As Integer
        Dim nomeReport As String = ""
        Dim titoloBackup As String = ""

        'Reset dello stato della ProgressBar
        Try
            recStampa.Reset(True)
            MainMenu.ProgressBar_Attiva(1000, 10, False, "", False)

            'Stampa
            titoloBackup = systemDB.VociLingua(1075, "Programmazione accertamenti")
            nomeReport = "progr.rpt"

            'riempimento DataTable
            If (riempiTab_Programmazione(recStampa, actProgrammazione, flagCambiaPagina)) < 0 Then
                Return
            End If

            recStampa.docKey(0) = CShort(TipoStampa.programmazione).ToString
            recStampa.docKey(1) = nomeReport
            recStampa.docKey(2) = Now.ToShortDateString
            recStampa.docKey(4) = titoloBackup & " (" & Now.ToShortDateString & ")"

            esitoStampa = eseguiStampa(recStampa, flagAnteprima)

            If esitoStampa < 0 Then
                FunzioniGen.Messaggio(FunzioniGen.TipoMsg.Exclamation, systemDB.VociLingua(9999, "Stampa abortita"))
                Return
            End If


        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub
#End Region

#Region " Singola "

    ''' <summary>
    ''' Prints one document for codice and subCodice. For some print types it first asks for the
    ''' values that stampa needs.
    ''' </summary>
    Public Sub stampaSingola(ByVal tipo As TipoStampa, ByVal codice As Integer, Optional ByVal subCodice As Integer = 0, Optional ByVal flagAnteprima As Boolean = True, Optional flagCanSave As Boolean = False)
        Dim firmaCertId As String = ""
        Dim firmaImprId As String = ""
        ' These dates keep this default unless InputRelazione changes them, which only happens for
        ' ditta_relazione.
        Dim dataDa As Date = #12/30/1899#
        Dim dataA As Date = #12/30/1899#
        Dim elencoSport As Boolean() = Nothing

        Try
            'Lettura delle date (da, a) relative al periodo da stampare
            'chiedi date
            If tipo = TipoStampa.lav_certificato And Not VersioniCustom.CustPermesso("certId_noFirmaUt") Then
                firmaCertId = InputBox(systemDB.VociLingua(5657, "Data di trasmissione del giudizio al Lavoratore"), systemDB.VociLingua(1061, "Certificato di Idoneità"), Now.ToShortDateString)
                firmaImprId = InputBox(systemDB.VociLingua(5658, "Data di trasmissione del giudizio al Datore di Lavoro"), systemDB.VociLingua(1061, "Certificato di Idoneità"), Now.ToShortDateString)
            ElseIf tipo = TipoStampa.ditta_relazione Then
                ' InputRelazione fills its ByRef arguments. A Nothing elencoSport means the dialog
                ' produced no selection, so nothing is printed.
                InputRelazione(dataDa, dataA, elencoSport)
                If elencoSport Is Nothing Then
                    Exit Sub
                End If
            End If

            MainMenu.ProgressBar_Attiva(2, 1, False, "", False)
            MainMenu.ProgressBar_Incrementa()
            ' This call passes Nothing as the exposure-type list and False as the final flag,
            ' where stampaMultipla passes True.
            stampa(tipo, codice, subCodice, flagAnteprima, flagCanSave, firmaCertId, firmaImprId, dataDa, dataA, elencoSport, Nothing, False)

        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)

        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub
#End Region

#Region "Multipla"

    ''' <summary>
    ''' Prints one document per code in a list resolved from tipo and tipoCodici. Preview, save and
    ''' extra inputs are asked once and then applied to the whole batch.
    ''' </summary>
    Public Sub stampaMultipla(ByVal tipo As TipoStampa, ByVal tipoCodici As String, ByVal elencoCodici As List(Of Integer), Optional ByVal flagAnteprima As Boolean = True, Optional flagCanSave As Boolean = False)
        Dim j As Integer
        Dim flagSalvaDoc As Boolean = False
        Dim listStampa As New List(Of Integer)
        Dim conta As Integer
        Dim progressBarStato As FunzioniLoc.StatoProgressBar
        Dim firmaCertId As String = ""
        Dim firmaImprId As String = ""
        Dim dataDa As Date = #12/30/1899#
        Dim dataA As Date = #12/30/1899#
        Dim elencoSport As Boolean() = Nothing
        Dim elencoTipoEspos As New List(Of Integer)
        Dim elencoCodicibckp As New List(Of Integer)
        Dim sottoStampa As New Integer
        Dim visiteID As String
        Dim testoMsg As String

        Try
            listStampa.Clear()

            ' For worker print types, "L" uses the caller's list instance directly. "D" expands
            ' the given codes through the ElencoLavoratoriDitta query. Any other tipoCodici leaves
            ' the list empty, so nothing is printed.
            If tipo = TipoStampa.lav_certificato OrElse tipo = TipoStampa.lav_DOSP OrElse tipo = TipoStampa.lav_cartellaSanitariaNew OrElse tipo = TipoStampa.lav_cartellaSanitariaOld Then

                'determinazione lista codici lavoratori
                If tipoCodici = "L" Then
                    listStampa = elencoCodici
                ElseIf tipoCodici = "D" Then
                    listStampa = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", elencoCodici, #1/1/1900#, #1/1/1900#, "", True)
                End If

                'relazione sorveglianza sanitaria
            ElseIf tipo = TipoStampa.elencoGiudizi OrElse tipo = TipoStampa.elencoMansioni OrElse tipo = TipoStampa.ditta_relazione OrElse tipo = TipoStampa.ditta_registroEsposti_Registro OrElse tipo = TipoStampa.ditta_registroEsposti_Annotazioni OrElse tipo = TipoStampa.elenco Then
                listStampa = elencoCodici
            ElseIf tipo = TipoStampa.ditta_registroEsposti_Elenco Then
                ' The exposed-workers list runs a single iteration with code 0. The incoming codes
                ' are forwarded as elencoTipoEspos instead.
                listStampa.Add(0)
                elencoTipoEspos = elencoCodici
            ElseIf tipo = TipoStampa.lav_visita Then
                If tipoCodici = "L" Then
                    ' Each code is mapped to its last visit code. Non-numeric values are skipped
                    ' and repeated visit codes are added once. For example, two codes both
                    ' returning "12" give a single entry 12.
                    For Each ID As Integer In elencoCodici
                        'codice ultima visita sanitaria
                        visiteID = archivioDB.GetAttributo("L_codUltimaVisita", ID, #1/1/1900#, #1/1/1900#, "", 0)
                        If IsNumeric(visiteID) Then
                            sottoStampa = CInt(visiteID)
                            If Not listStampa.Contains(sottoStampa) Then
                                listStampa.Add(sottoStampa)
                            End If
                        End If
                    Next
                ElseIf tipoCodici = "D" Then
                    elencoCodicibckp = archivioDB.GetElencoCodici("ElencoLavoratoriDitta", elencoCodici, #1/1/1900#, #1/1/1900#, "", True)
                    For Each ID As Integer In elencoCodicibckp
                        'codice ultima visita sanitaria
                        visiteID = archivioDB.GetAttributo("L_codUltimaVisita", ID, #1/1/1900#, #1/1/1900#, "", 0)
                        If IsNumeric(visiteID) Then
                            sottoStampa = CInt(visiteID)
                            If Not listStampa.Contains(sottoStampa) Then
                                listStampa.Add(sottoStampa)
                            End If
                        End If
                    Next
                End If
            End If

            ' A print type that matched no branch above also leaves the count at zero, so the
            ' method only clears the progress bar.
            conta = listStampa.Count
            If conta > 0 Then

                'aggiorno disattivando il flag se ci sono troppe stampe per l'anteprima
                If conta > 10 Then
                    testoMsg = systemDB.VociLingua(9999, "Le stampe saranno inviate direttamente alla stampante senza anteprima.")
                    testoMsg = testoMsg & vbNewLine & systemDB.VociLingua(9999, "Continuare?")
                    If FunzioniGen.Messaggio(TipoMsg.YesNo, testoMsg) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    flagAnteprima = False
                End If

                'richiesta conferma salvataggio (se previsto) documenti di stampa
                If flagCanSave Then
                    'controllo tipo di stampa per controllare se può essere salvato o meno il documento
                    'stampe che vengono salvate in automatico
                    Select Case tipo
                        ' For these types no save question is asked, so flagSalvaDoc stays False.
                        Case TipoStampa.lav_visita, TipoStampa.lav_esame, TipoStampa.lav_vaccinazione
                            'do nothing
                        Case TipoStampa.ditta_sopralluogo, TipoStampa.ditta_registroEsposti_Elenco
                            'do nothing

                        Case Else
                            If FunzioniGen.Messaggio(TipoMsg.YesNo, systemDB.VociLingua(9999, "Salva documenti di stampa (se previsto)?")) = MsgBoxResult.Yes Then
                                flagSalvaDoc = True
                            End If
                    End Select
                End If

                ' These inputs come after the count check, so they are never asked when there is
                ' nothing to print.
                If tipo = TipoStampa.lav_certificato And Not VersioniCustom.CustPermesso("certId_noFirmaUt") Then
                    firmaCertId = InputBox(systemDB.VociLingua(5657, "Data di trasmissione del giudizio al Lavoratore"), systemDB.VociLingua(1061, "Certificato di Idoneità"), Now.ToShortDateString)
                    firmaImprId = InputBox(systemDB.VociLingua(5658, "Data di trasmissione del giudizio al Datore di Lavoro"), systemDB.VociLingua(1061, "Certificato di Idoneità"), Now.ToShortDateString)
                ElseIf tipo = TipoStampa.ditta_relazione Then
                    InputRelazione(dataDa, dataA, elencoSport)
                    If elencoSport Is Nothing Then
                        Exit Sub
                    End If
                ElseIf tipo = TipoStampa.ditta_registroEsposti_Elenco Then
                    ' The exposed-list options are carried to stampa in the firmaCertId slot. An
                    ' empty result cancels the batch.
                    firmaCertId = InputElencoEsposti()
                    If firmaCertId = "" Then
                        Exit Sub
                    End If
                End If

                'Attivazione progressbar
                MainMenu.ProgressBar_Attiva(conta, 1, True, systemDB.VociLingua(9999, "Stampa"), False)

                For Each j In listStampa

                    ' X fare avanzare la barra
                    progressBarStato = New FunzioniLoc.StatoProgressBar
                    ' The bar is advanced and its state captured before stampa runs. It is then
                    ' restored afterwards, so any change stampa makes to the bar is undone before
                    ' the next code.
                    MainMenu.ProgressBar_Incrementa()

                    progressBarStato = MainMenu.ProgressBar_Get
                    If tipo = TipoStampa.ditta_registroEsposti_Registro Then
                        ' The register is printed twice for each code, with "A" and then "B" in
                        ' the firmaCertId slot, default dates and no lists.
                        stampa(tipo, j, 0, flagAnteprima, flagSalvaDoc, "A", "", #12/30/1899#, #12/30/1899#, Nothing, Nothing, True)
                        stampa(tipo, j, 0, flagAnteprima, flagSalvaDoc, "B", "", #12/30/1899#, #12/30/1899#, Nothing, Nothing, True)
                    Else
                        stampa(tipo, j, 0, flagAnteprima, flagSalvaDoc, firmaCertId, firmaImprId, dataDa, dataA, elencoSport, elencoTipoEspos, True)
                    End If

                    MainMenu.ProgressBar_Set(progressBarStato)
                Next j
            End If

        Catch ex As Exception
            ' An exception ends the loop, so the remaining codes in the batch are not printed.
            FunzioniGen.ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

#End Region

End Module
