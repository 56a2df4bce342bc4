' Loads one worker into the worker form's summary view and wires the form's secondary controls.
' Carica reads the main worker record, then the latest personal-data and work-history records it
' points to, then the health programme, the latest judgement and the latest visit. It fills text
' boxes, grids and traffic-light images in that order. The date of the judgement decides which
' visit is read. The form fields _recordAttivo, _codiceDitta, _elencoRischi and _elencoProtocollo
' carry values out of Carica, and the later lookups use the form's codiceLavoratore field rather
' than the parameter. The other handlers forward double-clicks and Enter keys to button handlers,
' open documents or the company, delete an archived document, and show the traffic-light legend.
Partial Public Class Lavoratore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A double-click on a list row goes through that list's open-button handler, so
    ''' double-clicking and pressing the button always do the same thing.
    ''' </summary>
    Private Sub DataGridElenco_7_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_7.DoubleClick
        ButtonApri_7_Click(sender, e)
    End Sub
    Private Sub DataGridElenco_8_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_8.DoubleClick
        ButtonApri_8_Click(sender, e)
    End Sub
    Private Sub DataGridElenco_9_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_9.DoubleClick
        ButtonApri_9_Click(sender, e)
    End Sub
    Private Sub DataGridElenco_10_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_10.DoubleClick
        ButtonApri_10_Click(sender, e)
    End Sub
    Private Sub DataGridElenco_11_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_11.DoubleClick
        ButtonApri_11_Click(sender, e)
    End Sub
    Private Sub DataGridElenco_12_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_12.DoubleClick
        ButtonApri_12_Click(sender, e)
    End Sub
    Private Sub DataGridElenco_13_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_13.DoubleClick
        ButtonPrint_13_Click(sender, e)
    End Sub
    Private Sub DataGridElenco_14_DoubleClick(sender As Object, e As EventArgs) Handles DataGridElenco_14.DoubleClick
        ButtonApri_14_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Fills the summary view for the worker whose main record has code codice. The first failure
    ''' anywhere is caught at the end and reported, so controls filled before the failing step keep
    ''' their new values and later ones keep their old values. Partway through, codice is reused to
    ''' hold the judgement and visit codes. The programme, judgement and visit sections read
    ''' codiceLavoratore instead, so that field must already name the same worker.
    ''' </summary>
    Private Sub Carica(ByVal codice As Integer)
        Dim myTable As DataTable
        Dim rk As Record_Lav = Nothing
        Dim dataValut As DateTime
        Dim listaCodici As List(Of Integer)
        Dim currentIndex As Integer = 0
        Dim conta As Integer = 0
        Dim tbRischi As DataTable
        Dim tbProtocollo As DataTable
        Dim myRow As DataRow
        Dim ra As Record_Lav_Anagrafica = Nothing
        Dim rc As Record_Lav_AnamLav = Nothing
        tbProtocollo = New DataTable()
        tbRischi = New DataTable()
        listaCodici = New List(Of Integer)
        Dim trovato As Boolean
        Dim codGiudUtile As String
        Dim testoIdo As String = ""
        Dim rg As Record_Lav_Giudizi = Nothing
        Dim rv As Record_Lav_Visite = Nothing
        ' dataValut starts at the current time. If a judgement is found it becomes the judgement
        ' date, and it is then used as the reference date when looking up the latest visit.
        dataValut = Now
        codGiudUtile = ""
        trovato = False
        Try
            'GESTIONE TABELLA MADRE
            rk = archivioDB.Table_Lav_Get(codice, False)
            ''LIBERA I CONTROLLI
            PictureBox_SA_01.Image = My.Resources.neutro     ' imc
            ' Every indicator is set back to neutral and every description back to the placeholder
            ' before anything is filled. Without this, a worker whose record leaves a light or
            ' description unset would show the values of the previously loaded worker.
            PictureBox_SA_02.Image = My.Resources.neutro     ' prog.sanita
            PictureBox_SA_03.Image = My.Resources.neutro     ' giudizio
            Label_SD_01.Text = "_ _ _ _ _ _ _ _ _ _" 'semaf.desc.1
            Label_SD_02.Text = "_ _ _ _ _ _ _ _ _ _" 'semaf.desc.2
            Label_SD_03.Text = "_ _ _ _ _ _ _ _ _ _" 'semaf.desc.3
            Label_SD_04.Text = "_ _ _ _ _ _ _ _ _ _" 'semaf.desc.4
            PictureBox_SD_01.Image = My.Resources.neutro     ' semaforo1
            PictureBox_SD_02.Image = My.Resources.neutro     ' semaforo2
            PictureBox_SD_03.Image = My.Resources.neutro     ' semaforo3
            PictureBox_SD_04.Image = My.Resources.neutro     ' semaforo4

            ''_________________________ GESTIONE TAB DATI
            _recordAttivo = (rk.attivo = "S")                        ' attivo
            ' _recordAttivo is true only when the flag is exactly "S"; any other value, including
            ' lower case, counts as inactive.
            TextBoxNome.Text = rk.nome                              ' COGNOME-NOME
            TextBoxSesso.Text = rk.sesso                              ' sesso (maschio-femmina)
            ' ToShortDateString follows the current culture, so the displayed date format depends
            ' on the machine's settings.
            TextBoxDataNascita.Text = rk.n_data.ToShortDateString        ' data di nascita
            ' Subtracts calendar years, less one when this year's birthday is still ahead.
            ' Someone born 31/12/1980 and viewed on 01/01/2020 shows 39.
            TextBoxEta.Text = Now.Year - rk.n_data.Year - If(rk.n_data.Date.AddYears(Now.Year - rk.n_data.Year) > Now.Date, 1, 0)						' eta'
            TextBoxCF.Text = rk.cf									' codice fiscale

            ' descrizione semafori
            If (Not rk.semaforoDescr(0) = "") Then Label_SD_01.Text = rk.semaforoDescr(0)
            ' A description that is empty keeps the placeholder set above.
            If (Not rk.semaforoDescr(1) = "") Then Label_SD_02.Text = rk.semaforoDescr(1)
            If (Not rk.semaforoDescr(2) = "") Then Label_SD_03.Text = rk.semaforoDescr(2)
            If (Not rk.semaforoDescr(3) = "") Then Label_SD_04.Text = rk.semaforoDescr(3)

            ' imposta lo stato base dei semafori
            For a = 0 To 20
                ' Indices 0 to 20 of rk.semaforo are scanned. The value "0" gives neutral, "1"
                ' green and "2" orange, and any other value gives red. Indices 4 and 16 have no
                ' picture box in the switch below, so their colour is computed and dropped.
                Dim semaforo As Image = My.Resources.neutro
                Select Case rk.semaforo(a)
                    Case "0" : semaforo = My.Resources.neutro
                    Case "1" : semaforo = My.Resources.verde
                    Case "2" : semaforo = My.Resources.arancione
                    Case Else : semaforo = My.Resources.rosso
                End Select
                Select Case a
                    Case 0 : PictureBox_SD_01.Image = semaforo
                    Case 1 : PictureBox_SD_02.Image = semaforo
                    Case 2 : PictureBox_SD_03.Image = semaforo
                    Case 3 : PictureBox_SD_04.Image = semaforo
                    Case 5 : PictureBox_SN_01.Image = semaforo
                    Case 6 : PictureBox_SN_02.Image = semaforo
                    Case 7 : PictureBox_SN_03.Image = semaforo
                    Case 8 : PictureBox_SN_04.Image = semaforo
                    Case 9 : PictureBox_SN_05.Image = semaforo
                    Case 10 : PictureBox_SN_06.Image = semaforo
                    Case 11 : PictureBox_SN_07.Image = semaforo
                    Case 12 : PictureBox_SN_08.Image = semaforo
                    Case 13 : PictureBox_SN_09.Image = semaforo
                    Case 14 : PictureBox_SN_10.Image = semaforo
                    Case 15 : PictureBox_SN_11.Image = semaforo
                    Case 17 : PictureBox_SN_13.Image = semaforo
                    Case 18 : PictureBox_SN_14.Image = semaforo
                    Case 19 : PictureBox_SN_15.Image = semaforo
                    Case 20 : PictureBox_SN_16.Image = semaforo
                End Select
            Next
            ''TAB ANAGRAFICA
            conta = rk.maxAnagr
            ' maxAnagr and maxLav hold the codes of the worker's latest personal-data and
            ' work-history records, and zero means there is none. With conta at zero,
            ' TextBoxRecapito is not touched and keeps whatever it held before.
            currentIndex = rk.maxLav
            If (conta > 0) Then
                ra = archivioDB.Table_LavAnagrafica_Get(conta, False)
                TextBoxRecapito.Text = ra.recapito                        ' ditta recapito
            End If

            ''_________________________ GESTIONE TAB LAVORATIVA
            If (currentIndex > 0) Then
                ' The work-history record supplies the company, group, job, site, contract, hours,
                ' risks and exam protocol for the rest of this method.
                rc = archivioDB.Table_LavAnamLav_Get(currentIndex, False)
            Else
                ' With no work-history record, rc is reset and both codes are forced to zero. The
                ' contract and hours boxes then show the "n.d." text, and the risk and protocol
                ' grids come out empty.
                rc.Reset(False)
                rc.codContratto = 0
                rc.codOrario = 0
            End If

            ' _codiceDitta is kept for ButtonApriDitta_Click, which opens the company card only
            ' when this value is positive.
            _codiceDitta = rc.codDitta
            ' A company code of zero means the company is held as free text in descrDitta.
            ' Otherwise its name is read from the hierarchy attribute. The 1/1/1900 dates are the
            ' value this code passes everywhere for "no date".
            If (rc.codDitta = 0) Then
                TextBoxDitta.Text = rc.descrDitta						' ditta
            Else
                TextBoxDitta.Text = archivioDB.GetAttributo("D_nomeGerarchia", rc.codDitta, #1/1/1900#, #1/1/1900#, "", 0)
            End If
            If (rc.codGruppo > 0) Then
                TextBoxGruppo.Text = archivioDB.GetAttributo("G_nome", rc.codGruppo, #1/1/1900#, #1/1/1900#, "", 0)
            End If
            TextBoxMansione.Text = rc.mansione                        ' mansione
            TextBoxSede.Text = rc.sede                                ' sede
            ' Codes of zero or less are shown as the translated "n.d." text instead of being
            ' looked up in the list.
            If (rc.codContratto > 0) Then
                TextBoxContratto.Text = systemDB.get_VociLinguaElenco("Contratto", rc.codContratto)
            Else
                TextBoxContratto.Text = systemDB.get_VociLingua(9999, "n.d.")
            End If
            If (rc.codOrario > 0) Then
                TextBoxOrario.Text = systemDB.get_VociLinguaElenco("Orario", rc.codOrario)
            Else
                TextBoxOrario.Text = systemDB.get_VociLingua(9999, "n.d.")
            End If

            '*** RISCHI
            tbRischi.Columns.Add("Rischio", Type.GetType("System.String"))
            ' Each risk of the work history becomes one row of a single-column table. The grid is
            ' bound to that table, and its header is translated after binding because the column
            ' only exists once bound.
            For Each ri As Record_Rischi In rc.elencoRischi
                myRow = tbRischi.NewRow
                myRow("Rischio") = ri.rischio
                tbRischi.Rows.Add(myRow)
            Next
            _elencoRischi = tbRischi
            If (Not _elencoRischi Is Nothing) Then
                DataGridViewRischi.Handle.ToString() ' under Mono a grid bound before its handle exists is bound again later, losing its column settings
                DataGridViewRischi.DataSource = _elencoRischi
                DataGridViewRischi.Columns("Rischio").HeaderText = systemDB.get_VociLingua(9999, "Rischio")
            End If
            tbProtocollo.Columns.Add("Prestazione", Type.GetType("System.String"))
            tbProtocollo.Columns.Add("Periodo", Type.GetType("System.Int32"))
            ' esami and periodi are parallel arrays read at indices 0 to 11. Slots with an empty
            ' exam name are skipped, so a protocol with exams in slots 0 and 3 gives two rows.
            ' Periodo is an integer column headed as a number of months.
            For a = 0 To 11
                If (Not rc.esami(a) = "") Then
                    myRow = tbProtocollo.NewRow
                    myRow("Prestazione") = rc.esami(a)
                    myRow("Periodo") = rc.periodi(a)
                    tbProtocollo.Rows.Add(myRow)
                End If
            Next
            _elencoProtocollo = tbProtocollo
            If (Not _elencoProtocollo Is Nothing) Then
                DataGridViewProtocollo.Handle.ToString()
                DataGridViewProtocollo.DataSource = _elencoProtocollo
                DataGridViewProtocollo.Columns("Prestazione").HeaderText = systemDB.get_VociLingua(9999, "Prestazione")
                DataGridViewProtocollo.Columns("Periodo").HeaderText = systemDB.get_VociLingua(9999, "Periodo (in mesi)")
            End If

            ''''''''''''''''' TAB PROGRAMMAZIONE SANITARIA
            If (codiceLavoratore <> 0) Then
                ' The programme query takes a list of worker codes; here the list holds only the
                ' current worker.
                listaCodici.Clear()
                listaCodici.Add(codiceLavoratore)
                myTable = archivioDB.GetDataTable("Programmazione", listaCodici, "", #1/1/1900#, #1/1/1900#, False)
                If (Not myTable Is Nothing) Then
                    Dim myView As New DataView
                    Dim semaforoProgr As Image = My.Resources.neutro
                    myView = myTable.DefaultView
                    DataGridViewProgrammazione.Handle.ToString()
                    DataGridViewProgrammazione.DataSource = myView

                    ' These columns are hidden rather than removed from the view because the
                    ' colour loop below still reads TipoAccertamento and TipoScadenza from the
                    ' rows.
                    DataGridViewProgrammazione.Columns("NumRiga").Visible = False
                    DataGridViewProgrammazione.Columns("CodiceDitta").Visible = False
                    DataGridViewProgrammazione.Columns("CodiceLavoratore").Visible = False
                    DataGridViewProgrammazione.Columns("DittaReparto").Visible = False
                    DataGridViewProgrammazione.Columns("Asl").Visible = False
                    DataGridViewProgrammazione.Columns("Note").Visible = False
                    DataGridViewProgrammazione.Columns("ComuneProv").Visible = False
                    DataGridViewProgrammazione.Columns("Sede").Visible = False
                    DataGridViewProgrammazione.Columns("Nome").Visible = False
                    DataGridViewProgrammazione.Columns("Sesso").Visible = False
                    DataGridViewProgrammazione.Columns("DataNasc").Visible = False
                    DataGridViewProgrammazione.Columns("Mansione").Visible = False
                    DataGridViewProgrammazione.Columns("TipoAccertamento").Visible = False
                    DataGridViewProgrammazione.Columns("TipoScadenza").Visible = False
                    DataGridViewProgrammazione.Columns("Accertamento").HeaderText = systemDB.get_VociLingua(9999, "Tipo Prestazione")
                    DataGridViewProgrammazione.Columns("DataLast").HeaderText = systemDB.get_VociLingua(9999, "Data ultima eseguita")
                    DataGridViewProgrammazione.Columns("DataNext").HeaderText = systemDB.get_VociLingua(9999, "Data scadenza")
                    DataGridViewProgrammazione.Columns("Periodo").HeaderText = systemDB.get_VociLingua(9999, "Periodo")

                    ' semaforo generale programmazione
                    If (myTable.Rows.Count > 0) Then semaforoProgr = My.Resources.verde
                    ' The programme light is neutral with no rows and starts green with at least
                    ' one row. Each row whose TipoScadenza is "past" turns it orange, and a past
                    ' row whose TipoAccertamento is "VI" turns it red and stops the scan, so red
                    ' is final. For example, rows (past, XY), (future, VI) and (past, VI) give
                    ' orange at the first row and red at the third.
                    For Each myRo As DataRow In myTable.Rows
                        Dim accertamento As String = ""
                        Dim scadenza As String = ""

                        accertamento = myRo("TipoAccertamento").ToString()
                        scadenza = myRo("TipoScadenza").ToString()
                        If (scadenza = "past") Then
                            If (accertamento = "VI") Then
                                semaforoProgr = My.Resources.rosso
                                Exit For
                            Else
                                semaforoProgr = My.Resources.arancione
                            End If
                        End If
                    Next
                    PictureBox_SA_02.Image = semaforoProgr
                End If
            End If

            ''''''''''''''''' TAB GIUDIZIO/VISITE
            codGiudUtile = archivioDB.GetAttributo("L_codUltimoGiudizio", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
            ' The attribute returns text. Only a numeric value is taken as the code of the latest
            ' judgement; otherwise rg is reset and no judgement is used.
            If IsNumeric(codGiudUtile) = True Then                                  ' calcola l'esistenza della visita/giudizio
                codice = CInt(codGiudUtile)
                rg = archivioDB.Table_LavGiudizi_Get(codice, False)
            Else
                rg.Reset(False)
            End If

            ' A judgement dated 1/1/1900 is treated as no judgement. In that case the judgement
            ' light stays neutral, dataValut stays at the current time and the fitness text gets
            ' no judgement lines.
            If rg.data <> #1/1/1900# Then
                dataValut = rg.data
                ' The judgement light is coloured from mansTipoGiudizio only for tipoRischio 2 to
                ' 4: 1 gives green, 2 or 3 orange, and 4 or 5 red. For example, tipoRischio 3 with
                ' mansTipoGiudizio 2 gives orange. tipoRischio 5 sets neutral explicitly, and any
                ' other combination leaves the neutral image set at the start.
                If (rg.tipoRischio > 1 And rg.tipoRischio < 5) Then
                    If (rg.mansTipoGiudizio = 1) Then
                        PictureBox_SA_03.Image = My.Resources.verde
                    ElseIf (rg.mansTipoGiudizio = 2 Or rg.mansTipoGiudizio = 3) Then
                        PictureBox_SA_03.Image = My.Resources.arancione
                    ElseIf (rg.mansTipoGiudizio = 4 Or rg.mansTipoGiudizio = 5) Then
                        PictureBox_SA_03.Image = My.Resources.rosso
                    End If
                ElseIf (rg.tipoRischio = 5) Then
                    PictureBox_SA_03.Image = My.Resources.neutro
                End If
            End If

            ''''''''''''''''''''' STRINGA IDONEITA
            codGiudUtile = archivioDB.GetAttributo("L_codUltimaVisita", codiceLavoratore, dataValut, #1/1/1900#, "", 0)
            ' The latest visit is looked up relative to dataValut, which is why the judgement
            ' section must run first.
            If IsNumeric(codGiudUtile) = True Then
                codice = CInt(codGiudUtile)
                rv = archivioDB.Table_LavVisite_Get(codice, False)
            Else
                rv.Reset(False)
            End If
            ' The fitness text opens with the translated phrase and the visit type and reason in
            ' brackets, with the reason after a semicolon. The visit date and a colon are added
            ' only when a visit was found.
            testoIdo = systemDB.get_VociLingua(4252, "Sulla base della visita") & " ("
            If rv.tipo <> "" Then testoIdo &= rv.tipo
            If rv.motivo <> "" Then testoIdo &= "; " & rv.motivo
            testoIdo &= ") " & systemDB.get_VociLingua(4253, "effettuata in data") & " "
            If (rv.data <> #1/1/1900#) Then
                testoIdo &= rv.data.ToShortDateString & ":"
                Dim BMI As String = ""
                ' The BMI light uses the latest visit's weight and height, passed as text. An
                ' empty result from calcolaBMI leaves the light neutral, and CDbl then parses the
                ' returned text.
                BMI = calcolaBMI(rv.peso.ToString(), rv.altezza.ToString())
                If (Not BMI = "") Then
                    Dim bmi_double As Double = 0
                    bmi_double = CDbl(BMI)
                    ' The bands cover every value. A BMI below 18.5 gives orange, 18.5 to under
                    ' 25 green, 25 to under 30 orange. For example, 27.3 gives orange and 31 gives
                    ' red.
                    If (bmi_double < 18.5) Then
                        PictureBox_SA_01.Image = My.Resources.arancione
                    ElseIf (bmi_double < 25) Then
                        PictureBox_SA_01.Image = My.Resources.verde
                    ElseIf (bmi_double < 30) Then
                        PictureBox_SA_01.Image = My.Resources.arancione
                    Else
                        PictureBox_SA_01.Image = My.Resources.rosso
                    End If
                End If
            End If
            ' Each part of the fitness text ends with CR LF so that the multi-line text box shows
            ' one item per line.
            testoIdo &= Chr(13) + Chr(10)
            If (rg.data <> #1/1/1900#) Then
                If (rg.tipoRischio > 1 And rg.tipoRischio < 5) Then
                    ' GiudizioMans must hold at least four tokens. With tokens A, B, C, D the line
                    ' reads "- D A B, C". The comma appears only when B is present, so with B
                    ' empty it reads "- D A C".
                    Dim myTok As String() = rg.GiudizioMans
                    testoIdo &= "- " & myTok(3) & " " & myTok(0)
                    If Not myTok(1) = "" Then testoIdo &= " " & myTok(1)
                    If Not myTok(2) = "" Then
                        If Not myTok(1) = "" Then testoIdo &= ", " Else testoIdo &= " "
                        testoIdo &= myTok(2)
                    End If
                    testoIdo &= Chr(13) + Chr(10)
                ElseIf (rg.tipoRischio = 5) Then
                    testoIdo &= "- " & systemDB.get_VociLingua(9999, "assenza di rischi professionali")
                    testoIdo &= Chr(13) + Chr(10)
                End If
                ' This line is added for every tipoRischio below 4, including 0 and 1, which get
                ' no job line above. GiudizioRI must hold at least three tokens. Tokens A, B, C
                ' give "- C A: B", and the colon part is left out when B is empty.
                If rg.tipoRischio < 4 Then
                    Dim myTok As String() = rg.GiudizioRI
                    testoIdo &= "- " & myTok(2) & " " & myTok(0)
                    If Not myTok(1) = "" Then testoIdo &= ": " & myTok(1)
                    testoIdo &= Chr(13) + Chr(10)
                End If
                If Not rg.commenti = "" Then
                    testoIdo &= systemDB.get_VociLingua(9999, "Note giudizio") & ": " & rg.commenti
                    testoIdo &= Chr(13) + Chr(10)
                End If
                ' Visit notes sit inside the judgement block, so they appear only when a judgement
                ' was found as well as a visit.
                If (rv.data <> #1/1/1900#) Then
                    If Not rv.note = "" Then
                        testoIdo &= systemDB.get_VociLingua(4560, "Note") & ": " & rv.note
                        testoIdo &= Chr(13) + Chr(10)
                    End If
                End If
            End If
            TextBoxIdoneita.Text = testoIdo

        Catch ex As Exception
            ' errore
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Print buttons open the element of their list with the second argument True.
    ''' </summary>
    Private Sub ButtonPrint_7_Click(sender As Object, e As EventArgs) Handles ButtonPrint_7.Click
        ApriElemento(7, True)
    End Sub

    Private Sub ButtonPrint_11_Click(sender As Object, e As EventArgs) Handles ButtonPrint_11.Click
        ApriElemento(11, True)
    End Sub
    Private Sub ButtonPrint_12_Click(sender As Object, e As EventArgs) Handles ButtonPrint_12.Click
        ApriElemento(12, True)
    End Sub
    ''' <summary>
    ''' This handler serves both the print and the open button of list 13, and also the double-click
    ''' of its grid, so all three behave alike.
    ''' </summary>
    Private Sub ButtonPrint_13_Click(sender As Object, e As EventArgs) Handles ButtonPrint_13.Click, ButtonApri_13.Click
        ApriElemento(13, True)
    End Sub
    Private Sub ButtonPrint_14_Click(sender As Object, e As EventArgs) Handles ButtonPrint_14.Click
        ApriElemento(14, True)
    End Sub

    ''' <summary>
    ''' Deletes the archived document selected in list 13 after a permission check and a yes/no
    ''' confirmation, then refreshes the form through Aggiorna(False).
    ''' </summary>
    Private Sub ButtonStampeDelete_Click(sender As Object, e As EventArgs) Handles ButtonStampeDelete.Click
        Dim myRi As Integer = 0
        Try
            ' Any user type ranked above Amministratore_Light in TipoUtente is refused before
            ' anything is read.
            If (actUser.Tipo > TipoUtente.Amministratore_Light) Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If
            ' With no selected row myRi stays 0, and the check below then ends the method
            ' silently. Only the first selected row is used.
            If DataGridElenco_13.SelectedRows.Count > 0 Then
                myRi = CInt(DataGridElenco_13.SelectedRows(0).Cells("Codice").Value)
            End If
            If (myRi > 0) Then
                If (Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(2085, "Eliminare il documento archiviato?")) = MsgBoxResult.Yes) Then
                    ' The delete call's return value is treated as a count: anything above zero is
                    ' reported as success and refreshes the lists, and zero or less shows the
                    ' error message.
                    If (archivioDB.Table_Stampa_Delete(myRi, True) > 0) Then
                        Messaggio(TipoMsg.Info, systemDB.get_VociLingua(9999, "Documento eliminato"))
                        Call Aggiorna(False)
                    Else
                        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non eliminato"))
                    End If
                End If
            End If
        Catch ex As Exception
            ' errore
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pressing Enter in a search box runs the matching search button's handler; every other key is
    ''' ignored. The key event arguments are passed on as plain EventArgs.
    ''' </summary>
    Private Sub TextBoxCerca_0_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_0.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_0_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_1_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_2_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_3_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_4_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_5.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_5_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_6.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_6_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_7.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_7_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_8_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_8.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_8_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_9_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_9.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_9_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_10_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_10.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_10_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_11_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_11.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_11_Click(sender, e)
        End If
    End Sub

    Private Sub TextBoxCerca_12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCerca_12.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ButtonCerca_12_Click(sender, e)
        End If
    End Sub

    Private Sub ButtonApriDitta_Click(sender As Object, e As EventArgs) Handles ButtonApriDitta.Click
        Try
            ' _codiceDitta is zero when the company is held as free text or when no work history
            ' was found, and in that case the button does nothing.
            If (_codiceDitta > 0) Then
                ApriScheda("Ditta", _codiceDitta, 0, 0, "")
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the traffic-light legend one CR LF–separated line at a time: four colour-to-meaning
    ''' pairs, a blank line, and three notes on which lights and descriptions can be edited. Each
    ''' piece is passed through get_VociLingua with its Italian text as the fallback.
    ''' </summary>
    Private Sub LabelSemafori_Click(sender As Object, e As EventArgs) Handles LabelSemafori.Click
        Dim testo As String = ""
        Try
            testo = systemDB.get_VociLingua(9999, "Semafori") & ":"
            testo &= Chr(13) + Chr(10) & "[" & systemDB.get_VociLingua(9999, "grigio") & "] = " & systemDB.get_VociLingua(9999, "n.d.")
            testo &= Chr(13) + Chr(10) & "[" & systemDB.get_VociLingua(9999, "verde") & "] = " & systemDB.get_VociLingua(9999, "OK")
            testo &= Chr(13) + Chr(10) & "[" & systemDB.get_VociLingua(9999, "giallo") & "] = " & systemDB.get_VociLingua(9999, "ATTENZIONE")
            testo &= Chr(13) + Chr(10) & "[" & systemDB.get_VociLingua(9999, "rosso") & "] = " & systemDB.get_VociLingua(9999, "ALTERATO")
            testo &= Chr(13) + Chr(10)
            testo &= Chr(13) + Chr(10) & systemDB.get_VociLingua(9999, "Il colore dei semafori è modificabile con un doppio click") & "."
            testo &= Chr(13) + Chr(10) & systemDB.get_VociLingua(9999, "Il colore dei semafori con la descrizione in grassetto è calcolato automaticamente e non modificabile manualmente") & "."
            testo &= Chr(13) + Chr(10) & systemDB.get_VociLingua(9999, "Nei semafori con la descrizione in grigio questa è modificabile") & "."
            ' The whole text is shown through Legenda with an empty second argument.
            Legenda(testo, "")
        Catch ex As Exception
            ' errore
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
