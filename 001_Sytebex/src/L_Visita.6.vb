' Fills the visit form from a stored visit record, lists that visit's exams and questionnaires in
' two grids, shows or hides the RI tab page, and handles lookup buttons that fill text fields.
' Carica reads one record and copies every section into the controls, then stores the record's
' exam list in _elencoEsami, which CaricaGriglia reads afterwards, so Carica must run before
' CaricaGriglia. In Carica, the string marker "@@@@@" and the number -99 mean a field has no
' value. visualizzaRI reads only the risk radio buttons, so it shows the choice Carica made from
' tipoRischio. Each lookup handler opens the same goCascata picker with a different list code and
' copies the chosen text into one box.
Partial Public Class L_Visita
    Inherits System.Windows.Forms.Form

    Private Sub Carica(ByVal codice As Integer)
        Dim vo As New Record_Lav_Visite()

        Try
            ' The empty record made above is replaced by the one fetched for this code. From here
            ' on every control is filled only from this fetched record.
            vo = archivioDB.Table_LavVisite_Get(codice, True)

            ' _recordAttivo is True only when attivo equals "S". Any other value, empty included,
            ' gives False.
            _recordAttivo = vo.attivo = "S"
            codiceLavoratore = vo.codLav

            '///////////////////////////////////////////////////////////////////
            '///
            '///  SEZIONE IDENTIFICAZIONE ---------------------------------------
            DateTimePickerData.Value = vo.data.Date
            ' A text field holding "@@@@@" leaves its box as it is, with no clearing. The numeric
            ' fields below use -99 instead, and they do blank their box.
            If vo.tipo <> "@@@@@" Then TextBoxTipo.Text = vo.tipo
            If vo.motivo <> "@@@@@" Then TextBoxMotivo.Text = vo.motivo
            ' Values 0 to 4 select the matching risk button. Any other value selects
            ' RadioButtonRischi_5: a tipoRischio of 9 checks RadioButtonRischi_5. Only buttons 0
            ' to 3 make visualizzaRI show the RI tab.
            Select Case vo.tipoRischio
                Case 0 : RadioButtonRischi_0.Checked = True
                Case 1 : RadioButtonRischi_1.Checked = True
                Case 2 : RadioButtonRischi_2.Checked = True
                Case 3 : RadioButtonRischi_3.Checked = True
                Case 4 : RadioButtonRischi_4.Checked = True
                Case Else : RadioButtonRischi_5.Checked = True
            End Select
            ' altriRischi index k drives CheckBoxAltriRischi_(k+1). Only "S" checks a box, and any
            ' other value unchecks it.
            CheckBoxAltriRischi_1.Checked = vo.altriRischi(0) = "S"
            CheckBoxAltriRischi_2.Checked = vo.altriRischi(1) = "S"
            CheckBoxAltriRischi_3.Checked = vo.altriRischi(2) = "S"
            CheckBoxAltriRischi_4.Checked = vo.altriRischi(3) = "S"
            CheckBoxAltriRischi_5.Checked = vo.altriRischi(4) = "S"
            ''///////////////////////////////////////////////////////////////////
            ''///
            ''///  Sezione parametri clinici -----------------------------------
            If vo.peso <> -99 Then MaskedTextBoxPeso.Text = vo.peso.ToString Else MaskedTextBoxPeso.Text = ""
            If vo.altezza <> -99 Then MaskedTextBoxAltezza.Text = vo.altezza.ToString Else MaskedTextBoxAltezza.Text = ""
            If vo.pressMin <> -99 Then MaskedTextBoxPressMin.Text = vo.pressMin.ToString Else MaskedTextBoxPressMin.Text = ""
            If vo.pressMax <> -99 Then MaskedTextBoxPressMax.Text = vo.pressMax.ToString Else MaskedTextBoxPressMax.Text = ""
            If vo.freqCard <> -99 Then MaskedTextBoxFrequenzaCardiaca.Text = vo.freqCard.ToString Else MaskedTextBoxFrequenzaCardiaca.Text = ""
            If vo.alvo <> "@@@@@" Then TextBoxAlvo.Text = vo.alvo
            If vo.diuresi <> "@@@@@" Then TextBoxDiuresi.Text = vo.diuresi
            CheckBoxInsonnia.Checked = vo.insonnia = "S"
            CheckBoxIpnotici.Checked = vo.ipnotici = "S"
            If vo.dieta <> "@@@@@" Then TextBoxDieta.Text = vo.dieta
            If vo.caffe <> -99 Then MaskedTextBoxCaffe.Text = vo.caffe.ToString Else MaskedTextBoxCaffe.Text = ""
            ' Codes "M", "F" and "N" go to combo positions 0, 1 and 2. Any other value, empty
            ' included, goes to position 3, so the combo needs at least four items.
            Select Case vo.superalcol
                Case "M" : ComboBoxSuperalcol.SelectedIndex = 0
                Case "F" : ComboBoxSuperalcol.SelectedIndex = 1
                Case "N" : ComboBoxSuperalcol.SelectedIndex = 2
                Case Else : ComboBoxSuperalcol.SelectedIndex = 3
            End Select
            If vo.alcolici <> "@@@@@" Then TextBoxAlcolici.Text = vo.alcolici
            ' Codes "S", "N" and "E" go to positions 0, 1 and 2. Any other value goes to position
            ' 3, the same fallback as the superalcol combo.
            Select Case vo.fumo
                Case "S" : ComboBoxFumo.SelectedIndex = 0
                Case "N" : ComboBoxFumo.SelectedIndex = 1
                Case "E" : ComboBoxFumo.SelectedIndex = 2
                Case Else : ComboBoxFumo.SelectedIndex = 3
            End Select
            If vo.fumo_numSigG <> -99 Then MaskedTextBoxFumoNumSigG.Text = vo.fumo_numSigG.ToString Else MaskedTextBoxFumoNumSigG.Text = ""
            If vo.fumo_anni <> -99 Then MaskedTextBoxFumoAnni.Text = vo.fumo_anni.ToString Else MaskedTextBoxFumoAnni.Text = ""
            If vo.fumo_anniEx <> -99 Then MaskedTextBoxAnniEx.Text = vo.fumo_anniEx.ToString Else MaskedTextBoxAnniEx.Text = ""
            ' The pack-year text comes from the record's PackYear method, not from the three
            ' smoking boxes just filled. Nothing in this method recomputes it from those boxes.
            TextBoxPackYear.Text = vo.PackYear()
            CheckBoxIpertensione.Checked = vo.ipertensione = "S"
            CheckBoxTerapiaIpertensione.Checked = vo.terapiaIpertensione = "S"

            ''///////////////////////////////////////////////////////////////////
            ''///
            ''///  ELENCO SINTOMI -----------------------------------------------
            If vo.sintomo(0) <> "@@@@@" Then TextBoxSintomi1.Text = vo.sintomo(0)
            If vo.sintomo_mesi(0) <> -99 Then MaskedTextBoxMesi1.Text = vo.sintomo_mesi(0).ToString Else MaskedTextBoxMesi1.Text = ""
            CheckBoxSintomiComp1.Checked = vo.sintomo_comp(0) = "S"
            If vo.sintomo(1) <> "@@@@@" Then TextBoxSintomi2.Text = vo.sintomo(1)
            If vo.sintomo_mesi(1) <> -99 Then MaskedTextBoxMesi2.Text = vo.sintomo_mesi(1).ToString Else MaskedTextBoxMesi2.Text = ""
            CheckBoxSintomiComp2.Checked = vo.sintomo_comp(1) = "S"
            If vo.sintomo(2) <> "@@@@@" Then TextBoxSintomi3.Text = vo.sintomo(2)
            If vo.sintomo_mesi(2) <> -99 Then MaskedTextBoxMesi3.Text = vo.sintomo_mesi(2).ToString Else MaskedTextBoxMesi3.Text = ""
            CheckBoxSintomiComp3.Checked = vo.sintomo_comp(2) = "S"
            If vo.sintomo(3) <> "@@@@@" Then TextBoxSintomi4.Text = vo.sintomo(3)
            If vo.sintomo_mesi(3) <> -99 Then MaskedTextBoxMesi4.Text = vo.sintomo_mesi(3).ToString Else MaskedTextBoxMesi4.Text = ""
            CheckBoxSintomiComp4.Checked = vo.sintomo_comp(3) = "S"
            If vo.sintomo(4) <> "@@@@@" Then TextBoxSintomi5.Text = vo.sintomo(4)
            If vo.sintomo_mesi(4) <> -99 Then MaskedTextBoxMesi5.Text = vo.sintomo_mesi(4).ToString Else MaskedTextBoxMesi5.Text = ""
            CheckBoxSintomiComp5.Checked = vo.sintomo_comp(4) = "S"
            If vo.sintomo(5) <> "@@@@@" Then TextBoxSintomi6.Text = vo.sintomo(5)
            If vo.sintomo_mesi(5) <> -99 Then MaskedTextBoxMesi6.Text = vo.sintomo_mesi(5).ToString Else MaskedTextBoxMesi6.Text = ""
            CheckBoxSintomiComp6.Checked = vo.sintomo_comp(5) = "S"
            If vo.sintomo(6) <> "@@@@@" Then TextBoxSintomi7.Text = vo.sintomo(6)
            If vo.sintomo_mesi(6) <> -99 Then MaskedTextBoxMesi7.Text = vo.sintomo_mesi(6).ToString Else MaskedTextBoxMesi7.Text = ""
            CheckBoxSintomiComp7.Checked = vo.sintomo_comp(6) = "S"
            If vo.sintomo(7) <> "@@@@@" Then TextBoxSintomi8.Text = vo.sintomo(7)
            If vo.sintomo_mesi(7) <> -99 Then MaskedTextBoxMesi8.Text = vo.sintomo_mesi(7).ToString Else MaskedTextBoxMesi8.Text = ""
            CheckBoxSintomiComp8.Checked = vo.sintomo_comp(7) = "S"
            If vo.sintomo(8) <> "@@@@@" Then TextBoxSintomi9.Text = vo.sintomo(8)
            If vo.sintomo_mesi(8) <> -99 Then MaskedTextBoxMesi9.Text = vo.sintomo_mesi(8).ToString Else MaskedTextBoxMesi9.Text = ""
            CheckBoxSintomiComp9.Checked = vo.sintomo_comp(8) = "S"
            If vo.sintomo(9) <> "@@@@@" Then TextBoxSintomi10.Text = vo.sintomo(9)
            If vo.sintomo_mesi(9) <> -99 Then MaskedTextBoxMesi10.Text = vo.sintomo_mesi(9).ToString Else MaskedTextBoxMesi10.Text = ""
            CheckBoxSintomiComp10.Checked = vo.sintomo_comp(9) = "S"

            ' The free-text symptom field follows the "@@@@@" rule, so its box is left unchanged
            ' when the field is empty.
            If vo.altriSintomi <> "@@@@@" Then TextBoxAltriSintomi.Text = vo.altriSintomi

            ''///////////////////////////////////////////////////////////////////
            ''///
            ''///  RI -----------------------------------------------------------
            Select Case vo.ri(0)
                Case "0" : RadioButtonRI_0.Checked = True
                Case "1" : RadioButtonRI_1.Checked = True
                Case "2" : RadioButtonRI_2.Checked = True
            End Select
            ' ri(1) to ri(19) fill TextBoxR2 to TextBoxR20, so index k goes to box k+1. Index 0 is
            ' used only by the radio buttons above.
            If vo.ri(1) <> "@@@@@" Then TextBoxR2.Text = vo.ri(1)
            If vo.ri(2) <> "@@@@@" Then TextBoxR3.Text = vo.ri(2)
            If vo.ri(3) <> "@@@@@" Then TextBoxR4.Text = vo.ri(3)
            If vo.ri(4) <> "@@@@@" Then TextBoxR5.Text = vo.ri(4)
            If vo.ri(5) <> "@@@@@" Then TextBoxR6.Text = vo.ri(5)
            If vo.ri(6) <> "@@@@@" Then TextBoxR7.Text = vo.ri(6)
            If vo.ri(7) <> "@@@@@" Then TextBoxR8.Text = vo.ri(7)
            If vo.ri(8) <> "@@@@@" Then TextBoxR9.Text = vo.ri(8)
            If vo.ri(9) <> "@@@@@" Then TextBoxR10.Text = vo.ri(9)
            If vo.ri(10) <> "@@@@@" Then TextBoxR11.Text = vo.ri(10)
            If vo.ri(11) <> "@@@@@" Then TextBoxR12.Text = vo.ri(11)
            If vo.ri(12) <> "@@@@@" Then TextBoxR13.Text = vo.ri(12)
            If vo.ri(13) <> "@@@@@" Then TextBoxR14.Text = vo.ri(13)
            If vo.ri(14) <> "@@@@@" Then TextBoxR15.Text = vo.ri(14)
            If vo.ri(15) <> "@@@@@" Then TextBoxR16.Text = vo.ri(15)
            If vo.ri(16) <> "@@@@@" Then TextBoxR17.Text = vo.ri(16)
            If vo.ri(17) <> "@@@@@" Then TextBoxR18.Text = vo.ri(17)
            If vo.ri(18) <> "@@@@@" Then TextBoxR19.Text = vo.ri(18)
            If vo.ri(19) <> "@@@@@" Then TextBoxR20.Text = vo.ri(19)
            ' 1 January 1900 marks a missing date.
            If vo.ri_data1 <> #1/1/1900# Then MaskedTextBoxRiData1.Text = vo.ri_data1.ToString("dd/MM/yyyy") Else MaskedTextBoxRiData1.Text = ""
            ' Both RI dates are written day first, then month, then four-digit year, which matches
            ' the order the masked boxes are given.
            If vo.ri_data2 <> #1/1/1900# Then MaskedTextBoxRiData2.Text = vo.ri_data2.ToString("dd/MM/yyyy") Else MaskedTextBoxRiData2.Text = ""

            ''///////////////////////////////////////////////////////////////////
            ''///
            ''///  NOTE STORICO -------------------------------------------------
            If vo.conclusioni <> "@@@@@" Then TextBoxConclusioni.Text = vo.conclusioni
            If vo.consigli <> "@@@@@" Then TextBoxConsigli.Text = vo.consigli
            If vo.note <> "@@@@@" Then TextBoxNote.Text = vo.note
            If vo.commenti <> "@@@@@" Then TextBoxCommenti.Text = vo.commenti

            ' CaricaGriglia reads the first 23 entries of this list, so the record must supply at
            ' least that many.
            _elencoEsami = vo.elencoEsami

        Catch ex As Exception
            ' Any exception is passed to ExceptionMessage. Controls filled before the failure keep
            ' their new values, and the rest keep their old ones.
            ExceptionMessage(ex)

        End Try
    End Sub

    '*--Reperisce gli esami previsti dalla visita
    Private Sub CaricaGriglia()
        ' Two tables with the same columns are built: Tabella1 for entries of tipo "E" and
        ' Tabella2 for all others. Each is bound to its own grid.
        Dim Tabella1 As New DataTable()
        Dim Riga1 As DataRow
        Dim Tabella2 As New DataTable()
        Dim Riga2 As DataRow

        Try
            Tabella1.Columns.Add("Codice", Type.GetType("System.Int32"))
            Tabella1.Columns.Add("Descrizione", Type.GetType("System.String"))
            Tabella1.Columns.Add("Stato", Type.GetType("System.String"))

            Tabella2.Columns.Add("Codice", Type.GetType("System.Int32"))
            Tabella2.Columns.Add("Descrizione", Type.GetType("System.String"))
            Tabella2.Columns.Add("Stato", Type.GetType("System.String"))

            ' Indexes 0 to 22 cover 23 entries of _elencoEsami. If the list is shorter, the index
            ' fails and the error goes to ExceptionMessage with the grids unbound.
            For i As Integer = 0 To 22
                ' Determina se esame o questionario
                ' Crea riga tabella

                If _elencoEsami(i).obsoleto Then Continue For

                ' Only tipo "E" goes to the exam table. Every other value, empty included, goes to
                ' the questionnaire table.
                If _elencoEsami(i).tipo = "E" Then
                    Riga1 = Tabella1.NewRow()
                    ' Codice is the entry's 1-based position in _elencoEsami, not a stored key: i
                    ' = 0 gives Codice 1. Reading a Codice back means subtracting 1 to reach the
                    ' entry.
                    Riga1("Codice") = i + 1
                    Riga1("Descrizione") = _elencoEsami(i).nome
                    ' Stato shows the text of the entry's stato looked up in the "EsitoEsame" list
                    ' of systemDB.VociLinguaElenco, not the raw stato value.
                    Riga1("Stato") = systemDB.VociLinguaElenco("EsitoEsame", _elencoEsami(i).stato)
                    Tabella1.Rows.Add(Riga1)
                Else
                    Riga2 = Tabella2.NewRow()
                    Riga2("Codice") = i + 1
                    Riga2("Descrizione") = _elencoEsami(i).nome
                    ' Questionnaire rows use the same "EsitoEsame" lookup for their state text as
                    ' exam rows.
                    Riga2("Stato") = systemDB.VociLinguaElenco("EsitoEsame", _elencoEsami(i).stato)
                    Tabella2.Rows.Add(Riga2)
                End If
            Next

            DataGridEsami.Handle.ToString() ' under Mono a grid bound before its handle exists is bound again later, losing its column settings
            DataGridEsami.DataSource = Tabella1
            ' The questionnaire grid has its handle forced before binding for the same reason as
            ' the exam grid above.
            DataGridQuestionari.Handle.ToString()
            DataGridQuestionari.DataSource = Tabella2


            ' The columns are found by name, so these lines rely on the grid columns that binding
            ' creates from the DataTable. They must stay after the DataSource assignments.
            DataGridEsami.Columns.Item("Descrizione").HeaderText = systemDB.VociLingua(4567, "Esame")
            DataGridEsami.Columns.Item("Stato").HeaderText = systemDB.VociLingua(4567, "Stato")
            ' Codice stays in the bound table but is hidden, so each row still carries its list
            ' position.
            DataGridEsami.Columns.Item("Codice").Visible = False

            DataGridQuestionari.Columns.Item("Descrizione").HeaderText = systemDB.VociLingua(4568, "Questionario")
            ' Both grids use the same VociLingua key for the "Stato" caption, so changing that
            ' entry changes both headers.
            DataGridQuestionari.Columns.Item("Stato").HeaderText = systemDB.VociLingua(4567, "Stato")
            DataGridQuestionari.Columns.Item("Codice").Visible = False


        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub visualizzaRI()
        Dim flag As Boolean = False

        Try
            '//Verifica se gestire la pagina RI
            flag = RadioButtonRischi_0.Checked Or RadioButtonRischi_1.Checked Or RadioButtonRischi_2.Checked Or RadioButtonRischi_3.Checked
            If Not flag Then
                If TabControl1.TabPages.Contains(TabPage4) Then
                    ' resetRI runs only when the page was present and is being removed, so calling
                    ' this method twice in a row does not reset the RI fields twice.
                    TabControl1.TabPages.Remove(TabPage4)
                    resetRI()
                End If
            Else
                If Not TabControl1.TabPages.Contains(TabPage4) Then
                    ' Add puts TabPage4 last. The two index assignments then place TabPage4 at
                    ' position 3 and TabPage5 at position 4, so they assume at least five pages
                    ' exist after the Add.
                    TabControl1.TabPages.Add(TabPage4)
                    TabControl1.TabPages(3) = TabPage4
                    TabControl1.TabPages(4) = TabPage5
                End If
            End If

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupTipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupTipo.Click
        Dim ris As resCascata

        Try
            ' goCascata opens the picker on list code "680". An esito of 0 copies the chosen text,
            ' and any other esito leaves TextBoxTipo unchanged.
            ris = goCascata(TipoCascata.L, "", "680", False)
            If ris.esito = 0 Then TextBoxTipo.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonMotivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMotivo.Click
        Dim ris As resCascata

        Try
            ' The motive picker uses list code "4568", with the same esito 0 rule for copying the
            ' text into TextBoxMotivo.
            ris = goCascata(TipoCascata.L, "", "4568", False)
            If ris.esito = 0 Then TextBoxMotivo.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupConclusioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupConclusioni.Click
        Dim ris As resCascata

        Try
            ' The picked text replaces TextBoxConclusioni whole, not appended, so anything typed
            ' there before is lost.
            ris = goCascata(TipoCascata.L, "", "430", False)
            If ris.esito = 0 Then TextBoxConclusioni.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupAlvo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupAlvo.Click
        Dim ris As resCascata

        Try
            ' The Alvo, Diuresi, Dieta and Alcolici pickers differ only in list code and target
            ' box, and each writes only when esito is 0.
            ris = goCascata(TipoCascata.L, "", "750", False)
            If ris.esito = 0 Then TextBoxAlvo.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupDiuresi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupDiuresi.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "760", False)
            If ris.esito = 0 Then TextBoxDiuresi.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupDieta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupDieta.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "770", False)
            If ris.esito = 0 Then TextBoxDieta.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupAlcolici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupAlcolici.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "790", False)
            If ris.esito = 0 Then TextBoxAlcolici.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi1.Click
        Dim ris As resCascata

        Try
            ' Every symptom button, 1 through 8, uses the same list code "800". Only the target
            ' box changes, so slot k's button writes TextBoxSintomi(k).
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi1.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi2.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi2.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi3.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi3.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi4.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi4.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi5.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi5.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi6.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi6.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi7.Click
        Dim ris As resCascata

        Try
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi7.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    Private Sub ButtonLookupSintomi8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLookupSintomi8.Click
        Dim ris As resCascata

        Try
            ' Slot 8's handler follows the same pattern, and an exception from goCascata is
            ' reported through ExceptionMessage without touching the box.
            ris = goCascata(TipoCascata.L, "", "800", False)
            If ris.esito = 0 Then TextBoxSintomi8.Text = ris.testo

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

End Class
