' Code-behind for the Ditta form that translates its captions, runs its toolbar buttons and
' handles its Document menu. LeggiLabel sets the text of menus, toolbar buttons, group boxes,
' labels, tabs and per-tab controls through systemDB.VociLingua, passing a numeric key and either
' the control's current text or a literal. Saving cleans the text in Panel1, checks the company
' name, level, parent and duplicate name, fills a Record_Ditte, and then inserts it when
' codiceDitta is 0 or updates it otherwise. The new key is stored back in codiceDitta. Save,
' cancel, remove and restore all finish by calling Aggiorna(False). The handlers share the form
' fields codiceDitta, _editabile, _recordAttivo, _modificato and the control arrays indexed by tab
' position.
Imports System.Data.SqlClient
Partial Public Class Ditta
    Inherits System.Windows.Forms.Form


#Region "Lettura etichette"

    Private Sub LeggiLabel()

        Try
            Dim i As Integer
            ' The company-name label gets the required-field colour only when the form is
            ' editable; otherwise it returns to the system text colour, so running this again
            ' after _editabile changes keeps the colour in step.
            If _editabile Then
                LabelRagSoc.ForeColor = coloreCampoObbligatorio
            Else
                LabelRagSoc.ForeColor = SystemColors.ControlText
            End If
            ' The form caption and the accertamenti menu item get a literal as second argument
            ' instead of their current text, unlike most controls here.
            Me.Text = systemDB.VociLingua(3533, "Azienda")

            mnuDocumento.Text = systemDB.VociLingua(5581, mnuDocumento.Text)
            mnuDocumento_Rimuovi.Text = systemDB.VociLingua(1045, mnuDocumento_Rimuovi.Text)
            mnuDocumento_Ripristina.Text = systemDB.VociLingua(1046, mnuDocumento_Ripristina.Text)
            mnuDocumento_Esci.Text = systemDB.VociLingua(3634, mnuDocumento_Esci.Text)

            mnuStampe.Text = systemDB.VociLingua(1021, mnuStampe.Text)
            mnuStampe_Relazione.Text = systemDB.VociLingua(9999, mnuStampe_Relazione.Text)
            mnuStampe_Certificato.Text = systemDB.VociLingua(9999, mnuStampe_Certificato.Text)
            mnuStampe_DOSP.Text = systemDB.VociLingua(9999, mnuStampe_DOSP.Text)
            mnuStampe_UltimaVisita.Text = systemDB.VociLingua(9999, mnuStampe_UltimaVisita.Text)
            mnuStampe_CartellaNew.Text = systemDB.VociLingua(9999, mnuStampe_CartellaNew.Text)
            mnuStampe_CartellaOld.Text = systemDB.VociLingua(9999, mnuStampe_CartellaOld.Text)
            mnuStampe_ElencoGiudizi.Text = systemDB.VociLingua(9999, mnuStampe_ElencoGiudizi.Text)


            mnuUtil.Text = systemDB.VociLingua(1009, mnuUtil.Text)
            mnuUtil_Progr.Text = systemDB.VociLingua(1075, "Programmazione accertamenti")
            mnuUtil_Prestazioni.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni.Text)
            mnuUtil_Prestazioni_Giudizi.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Giudizi.Text)
            mnuUtil_Prestazioni_Visite.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Visite.Text)
            mnuUtil_Prestazioni_Esami.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Esami.Text)
            mnuUtil_Prestazioni_Vaccinazioni.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Vaccinazioni.Text)
            mnuUtil_Prestazioni_Sopralluoghi.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Sopralluoghi.Text)
            mnuUtil_Prestazioni_Fatturabili.Text = systemDB.VociLingua(9999, mnuUtil_Prestazioni_Fatturabili.Text)
            mnuUtil_Elenchi.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi.Text)
            mnuUtil_Elenchi_AnamLav.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_AnamLav.Text)
            mnuUtil_Elenchi_Infortuni.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_Infortuni.Text)
            mnuUtil_Elenchi_AccertRichiesti.Text = systemDB.VociLingua(9999, mnuUtil_Elenchi_AccertRichiesti.Text)
            mnuUtil_Allegati.Text = systemDB.VociLingua(9999, mnuUtil_Allegati.Text)

            mnuControllo.Text = systemDB.VociLingua(3071, mnuControllo.Text)

            AggiornaToolStripButton.Text = systemDB.VociLingua(5563, AggiornaToolStripButton.Text)
            SplitToolStripButton.Text = systemDB.VociLingua(5568, SplitToolStripButton.Text)
            SalvaToolStripButton.Text = systemDB.VociLingua(3014, SalvaToolStripButton.Text)
            AnnullaToolStripButton.Text = systemDB.VociLingua(2031, AnnullaToolStripButton.Text)
            ResetToolStripButton.Text = systemDB.VociLingua(3684, ResetToolStripButton.Text)

            GroupBoxSede.Text = systemDB.VociLingua(5468, GroupBoxSede.Text)
            GroupBoxUL.Text = systemDB.VociLingua(5469, GroupBoxUL.Text)
            GroupBoxMedico.Text = systemDB.VociLingua(5379, GroupBoxMedico.Text)
            GroupBoxDatoreLav.Text = systemDB.VociLingua(4051, GroupBoxDatoreLav.Text)
            GroupBoxVisite.Text = systemDB.VociLingua(5202, GroupBoxVisite.Text)
            CheckBoxVisite_Complete.Text = systemDB.VociLingua(5203, CheckBoxVisite_Complete.Text)

            LabelRagSoc.Text = systemDB.VociLingua(4423, LabelRagSoc.Text)
            LabelCodClass.Text = systemDB.VociLingua(9999, LabelCodClass.Text)
            LabelCodice.Text = systemDB.VociLingua(3141, LabelCodice.Text)
            LabelCF.Text = systemDB.VociLingua(3012, LabelCF.Text)
            LabelPI.Text = systemDB.VociLingua(3013, LabelPI.Text)
            LabelLivello.Text = systemDB.VociLingua(5451, LabelLivello.Text)
            LabelPadre.Text = systemDB.VociLingua(5457, LabelPadre.Text)
            LabelS_Indirizzo.Text = systemDB.VociLingua(3060, LabelS_Indirizzo.Text)
            LabelS_Comune.Text = systemDB.VociLingua(3058, LabelS_Comune.Text)
            LabelS_Prov.Text = systemDB.VociLingua(3110, LabelS_Prov.Text)
            LabelS_CAP.Text = systemDB.VociLingua(4426, LabelS_CAP.Text)
            LabelS_Telefono.Text = systemDB.VociLingua(5370, LabelS_Telefono.Text)
            LabelS_Fax.Text = systemDB.VociLingua(5425, LabelS_Fax.Text)
            LabelS_CodIstat.Text = systemDB.VociLingua(3068, LabelS_CodIstat.Text)
            LabelS_Email.Text = systemDB.VociLingua(5579, LabelS_Email.Text)

            LabelUL_Descrizione.Text = systemDB.VociLingua(9999, LabelUL_Descrizione.Text)
            LabelUL_Indirizzo.Text = systemDB.VociLingua(3060, LabelUL_Indirizzo.Text)
            LabelUL_Comune.Text = systemDB.VociLingua(3058, LabelUL_Comune.Text)
            LabelUL_Prov.Text = systemDB.VociLingua(3110, LabelUL_Prov.Text)
            LabelUL_CAP.Text = systemDB.VociLingua(4426, LabelUL_CAP.Text)
            LabelUL_Telefono.Text = systemDB.VociLingua(5370, LabelUL_Telefono.Text)
            LabelUL_Fax.Text = systemDB.VociLingua(5425, LabelUL_Fax.Text)
            LabelUL_CodIstat.Text = systemDB.VociLingua(3068, LabelUL_CodIstat.Text)
            LabelUL_ASL.Text = systemDB.VociLingua(3077, LabelUL_ASL.Text)
            LabelUL_Email.Text = systemDB.VociLingua(5579, LabelUL_Email.Text)
            LabelUL_PEC.Text = systemDB.VociLingua(9999, LabelUL_PEC.Text)
            LabelUL_CodiceDest.Text = systemDB.VociLingua(9999, LabelUL_CodiceDest.Text)

            LabelCodIstat.Text = systemDB.VociLingua(3087, LabelCodIstat.Text)
            LabelLavorazione.Text = systemDB.VociLingua(3078, LabelLavorazione.Text)
            LabelVoceInail.Text = systemDB.VociLingua(3079, LabelVoceInail.Text)
            LabelAteco.Text = systemDB.VociLingua(5578, LabelAteco.Text)

            LabelMed_Nome.Text = systemDB.VociLingua(3049, LabelMed_Nome.Text)
            LabelMed_Indirizzo.Text = systemDB.VociLingua(3060, LabelMed_Indirizzo.Text)
            LabelMed_Telefono.Text = systemDB.VociLingua(5370, LabelMed_Telefono.Text)
            LabelMed_Email.Text = systemDB.VociLingua(5579, LabelMed_Email.Text)
            LabelMed_CF.Text = systemDB.VociLingua(3012, LabelMed_CF.Text)
            LabelMed_DataNasc.Text = systemDB.VociLingua(3689, LabelMed_DataNasc.Text)
            LabelMed_LuogoNasc.Text = systemDB.VociLingua(5429, LabelMed_LuogoNasc.Text)
            LabelRSPP.Text = systemDB.VociLingua(9999, LabelRSPP.Text)

            LabelDatoreLav_Nome.Text = systemDB.VociLingua(3049, LabelDatoreLav_Nome.Text)
            LabelDatoreLav_Indirizzo.Text = systemDB.VociLingua(3060, LabelDatoreLav_Indirizzo.Text)
            LabelDatoreLav_Qualifica.Text = systemDB.VociLingua(5427, LabelDatoreLav_Qualifica.Text)
            LabelDatoreLav_NatoIl.Text = systemDB.VociLingua(3689, LabelDatoreLav_NatoIl.Text)
            LabelDatoreLav_NatoA.Text = systemDB.VociLingua(5429, LabelDatoreLav_NatoA.Text)

            LabelCommenti.Text = systemDB.VociLingua(3216, LabelCommenti.Text)
            LabelCicloProd.Text = systemDB.VociLingua(1048, LabelCicloProd.Text)

            LabelVisite_Inizio.Text = systemDB.VociLingua(5580, LabelVisite_Inizio.Text)
            LabelVisite_Periodo.Text = systemDB.VociLingua(5204, LabelVisite_Periodo.Text)

            TabAllegati.Text = systemDB.VociLingua(5166, TabAllegati.Text)
            TabLavoratori.Text = systemDB.VociLingua(1008, TabLavoratori.Text)
            TabMansioni.Text = systemDB.VociLingua(5569, TabMansioni.Text)
            TabNote.Text = systemDB.VociLingua(3216, TabNote.Text)
            TabSopralluoghi.Text = systemDB.VociLingua(1071, TabSopralluoghi.Text)
            ' TabGruppi is only touched when _esisteTabGruppi is set, so this code runs whether or
            ' not that tab is in use.
            If _esisteTabGruppi Then
                TabGruppi.Text = systemDB.VociLingua(5280, TabGruppi.Text)
            End If
            TabStampe.Text = systemDB.VociLingua(9999, TabStampe.Text)

            ' The loop stops at Count - 2, so the last tab page gets no radio-button captions or
            ' tooltips. The arrays _radioButtonAttivi, _radioButtonRimossi, _radioButtonTutti,
            ' _buttonCerca, _buttonAdd and _buttonApri must each have at least Count - 1 entries,
            ' matched by tab position. With 7 pages, indexes 0 to 5 are set.
            For i = 0 To TabControl1.TabPages.Count - 2
                _radioButtonAttivi(i).Text = systemDB.VociLingua(3023, "Solo attivi")
                _radioButtonRimossi(i).Text = systemDB.VociLingua(3024, "Solo rimossi")
                _radioButtonTutti(i).Text = systemDB.VociLingua(3025, "Tutti")

                ToolTip1.SetToolTip(_buttonCerca(i), systemDB.VociLingua(3052, "Cerca"))
                ToolTip1.SetToolTip(_buttonAdd(i), systemDB.VociLingua(3054, "Nuovo"))
                ToolTip1.SetToolTip(_buttonApri(i), systemDB.VociLingua(5566, "Apri elemento"))
            Next

            ToolTip1.SetToolTip(ButtonPrint_4, systemDB.VociLingua(9999, "Stampa"))
            ToolTip1.SetToolTip(ButtonStampePrint, systemDB.VociLingua(9999, "Stampa"))
            ToolTip1.SetToolTip(ButtonStampeDelete, systemDB.VociLingua(9999, "Elimina"))
            ToolTip1.SetToolTip(ButtonS_SendMail, systemDB.VociLingua(9999, "Invia email"))
            ToolTip1.SetToolTip(ButtonUL_SendMail, systemDB.VociLingua(9999, "Invia email"))
            ToolTip1.SetToolTip(ButtonUL_SendMailPEC, systemDB.VociLingua(9999, "Invia PEC"))
            ToolTip1.SetToolTip(ButtonSendMail, systemDB.VociLingua(9999, "Invia email"))

        Catch ex As Exception
            ' An exception stops the translation at the failing control and is only reported, so
            ' any later controls keep whatever text they had.
            ExceptionMessage(ex)
        End Try

    End Sub

#End Region

#Region "Tool bar"

    ''' <summary>
    ''' Same Aggiorna(False) call used after a successful save, after cancel and after remove or
    ''' restore.
    ''' </summary>
    Private Sub AggiornaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Aggiorna(False)
    End Sub

    Private Sub SplitToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SplitToolStripButton.Click
        ' Each click flips whether the second panel is collapsed, so two clicks restore the
        ' original layout.
        SplitContainer1.Panel2Collapsed = Not SplitContainer1.Panel2Collapsed
    End Sub

    Private Sub SalvaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalvaToolStripButton.Click

        ' Declared before the Try so the values exist for the whole handler, including while the
        ' catch block runs.
        Dim pModel As New Record_Ditte
        Dim livello As Integer = -1
        Dim codPadre As Integer = 0
        Dim nomeDitta As String = ""
        Try
            Dim codR As Integer
            Dim mess As String

            ' Both run on SplitContainer1.Panel1 before any field is read, so the checks below and
            ' the saved record see the text as these calls leave it.
            eliminaSpazi(SplitContainer1.Panel1)
            troncaTesti(SplitContainer1.Panel1)

            nomeDitta = TextBoxRagSoc.Text
            ' An empty company name stops the save before any database call and puts focus back on
            ' the field.
            If nomeDitta = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(9999, "Ragione Sociale obbligatoria"))
                TextBoxRagSoc.Focus()
                Exit Sub
            End If

            ' The combo's zero-based index is shifted to a level from 1 to 5. With no selection,
            ' SelectedIndex is -1, which gives 0 and is rejected. An index of 5 gives 6 and is
            ' also rejected.
            livello = ComboBoxLivello.SelectedIndex + 1
            If livello < 1 Or livello > 5 Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2025, "Campo obbligatorio"))
                ComboBoxLivello.Focus()
                Exit Sub
            End If

            ' CInt of a Nothing SelectedValue yields 0 in Visual Basic, so a company with no
            ' parent selected is passed on with codPadre 0.
            codPadre = CInt(ComboBoxPadre.SelectedValue)

            ' A non-empty string from CheckLivelli is shown as is and blocks the save. Level and
            ' parent are checked before the duplicate-name test, so only the first failure is
            ' reported.
            mess = archivioDB.CheckLivelli(codiceDitta, livello, codPadre)
            If mess <> "" Then
                Messaggio(TipoMsg.Exclamation, mess)
                ComboBoxLivello.Focus()
                Exit Sub
            End If

            ' Checked with the current codiceDitta and level; a True result blocks the save and
            ' returns focus to the name field.
            If archivioDB.CheckNomeDittaDuplicato(codiceDitta, livello, nomeDitta) Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(5279, "Ragione sociale già esistente"))
                TextBoxRagSoc.Focus()
                Exit Sub
            End If


            '-----------------
            pModel.Reset(True)
            ' After pModel.Reset(True), each optional field below is set only when its box is
            ' non-empty, so a blank box leaves whatever value the reset gave that field.
            pModel.codice = codiceDitta
            pModel.ragSoc = nomeDitta
            If TextBoxCodClass.Text <> "" Then pModel.codClass = TextBoxCodClass.Text
            If TextBoxCodice.Text <> "" Then pModel.codifica = TextBoxCodice.Text
            If TextBoxCF.Text <> "" Then pModel.cf = TextBoxCF.Text
            If TextBoxPI.Text <> "" Then pModel.pi = TextBoxPI.Text
            pModel.livello = livello
            pModel.codPadre = codPadre

            If TextBoxS_Indirizzo.Text <> "" Then pModel.s_indirizzo = TextBoxS_Indirizzo.Text
            If TextBoxS_Comune.Text <> "" Then pModel.s_comune = TextBoxS_Comune.Text
            If TextBoxS_Prov.Text <> "" Then pModel.s_provincia = TextBoxS_Prov.Text
            If TextBoxS_CAP.Text <> "" Then pModel.s_cap = TextBoxS_CAP.Text
            If TextBoxS_Telefono.Text <> "" Then pModel.s_telefono = TextBoxS_Telefono.Text
            If TextBoxS_Fax.Text <> "" Then pModel.s_fax = TextBoxS_Fax.Text
            If TextBoxS_CodIstat.Text <> "" Then pModel.s_codIstat = TextBoxS_CodIstat.Text
            If TextBoxS_Email.Text <> "" Then pModel.s_email = TextBoxS_Email.Text

            If TextBoxUL_Descrizione.Text <> "" Then pModel.ul_descrizione = TextBoxUL_Descrizione.Text
            If TextBoxUL_Indirizzo.Text <> "" Then pModel.ul_indirizzo = TextBoxUL_Indirizzo.Text
            If TextBoxUL_Comune.Text <> "" Then pModel.ul_comune = TextBoxUL_Comune.Text
            If TextBoxUL_Prov.Text <> "" Then pModel.ul_provincia = TextBoxUL_Prov.Text
            If TextBoxUL_CAP.Text <> "" Then pModel.ul_cap = TextBoxUL_CAP.Text
            If TextBoxUL_Telefono.Text <> "" Then pModel.ul_telefono = TextBoxUL_Telefono.Text
            If TextBoxUL_Fax.Text <> "" Then pModel.ul_fax = TextBoxUL_Fax.Text
            If TextBoxUL_CodIstat.Text <> "" Then pModel.ul_codIstat = TextBoxUL_CodIstat.Text
            If TextBoxUL_ASL.Text <> "" Then pModel.ul_asl = TextBoxUL_ASL.Text
            If TextBoxUL_Email.Text <> "" Then pModel.ul_email = TextBoxUL_Email.Text
            If TextBoxUL_PEC.Text <> "" Then pModel.ul_pec = TextBoxUL_PEC.Text
            If TextBoxUL_CodiceDest.Text <> "" Then pModel.ul_codice_dest = TextBoxUL_CodiceDest.Text


            If TextBoxCodIstat.Text <> "" Then pModel.codIstat = TextBoxCodIstat.Text
            If TextBoxLavorazione.Text <> "" Then pModel.lavorazione = TextBoxLavorazione.Text
            If TextBoxVoceInail.Text <> "" Then pModel.voceInail = TextBoxVoceInail.Text
            If TextBoxAteco.Text <> "" Then pModel.ateco = TextBoxAteco.Text

            If TextBoxMed_Nome.Text <> "" Then pModel.med_nome = TextBoxMed_Nome.Text
            If TextBoxMed_Indirizzo.Text <> "" Then pModel.med_indirizzo = TextBoxMed_Indirizzo.Text
            If TextBoxMed_Telefono.Text <> "" Then pModel.med_telefono = TextBoxMed_Telefono.Text
            If TextBoxMed_Email.Text <> "" Then pModel.med_email = TextBoxMed_Email.Text
            If TextBoxMed_CF.Text <> "" Then pModel.med_cf = TextBoxMed_CF.Text
            ' IsDate guards CDate here and for the employer's birth date. A blank or partly filled
            ' mask is left unset instead of raising an exception.
            If IsDate(MaskedTextBoxMed_DataNasc.Text) Then pModel.med_dataNasc = CDate(MaskedTextBoxMed_DataNasc.Text)
            If TextBoxMed_LuogoNasc.Text <> "" Then pModel.med_luogoNasc = TextBoxMed_LuogoNasc.Text
            If TextBoxRSPP.Text <> "" Then pModel.RSPP = TextBoxRSPP.Text

            If TextBoxDatoreLav_Nome.Text <> "" Then pModel.datoreLav_nome = TextBoxDatoreLav_Nome.Text
            If TextBoxDatoreLav_Indirizzo.Text <> "" Then pModel.datoreLav_indirizzo = TextBoxDatoreLav_Indirizzo.Text
            If TextBoxDatoreLav_Qualifica.Text <> "" Then pModel.datoreLav_qualifica = TextBoxDatoreLav_Qualifica.Text
            If IsDate(MaskedTextBoxDatoreLav_NatoIl.Text) Then pModel.datoreLav_natoIl = CDate(MaskedTextBoxDatoreLav_NatoIl.Text)
            ' Only this field is trimmed explicitly, and the trimmed text is written back into the
            ' box. As a result, input made only of spaces counts as empty.
            TextBoxDatoreLav_NatoA.Text = TextBoxDatoreLav_NatoA.Text.Trim
            If TextBoxDatoreLav_NatoA.Text <> "" Then pModel.datoreLav_natoA = TextBoxDatoreLav_NatoA.Text

            If TextBoxCicloProd.Text <> "" Then pModel.cicloProd = TextBoxCicloProd.Text
            If TextBoxCommenti.Text <> "" Then pModel.commenti = TextBoxCommenti.Text

            ' Reads the picker's displayed text, so the stored date follows whatever format the
            ' picker shows and is set only when that text parses as a date.
            If IsDate(DateTimePickerVisiteInizio.Text) Then pModel.visite_inizio = CDate(DateTimePickerVisiteInizio.Text)
            ' IsNumeric does not check the Short range. A value such as 40000 passes the test, but
            ' CShort raises an OverflowException. The catch at the end then reports it, and
            ' nothing is saved.
            If IsNumeric(MaskedTextBoxVisitePeriodo.Text) Then pModel.visite_periodo = CShort(MaskedTextBoxVisitePeriodo.Text)
            ' The checkbox and the active flag are stored as the one-letter strings "S" and "N",
            ' the same letters the Rimuovi and Ripristina menu items pass to Ri_Dis_Attiva.
            If CheckBoxVisite_Complete.Checked Then
                pModel.visite_complete = "S"
            Else
                pModel.visite_complete = "N"
            End If

            ' The active flag is copied from _recordAttivo, so saving never changes it. Only the
            ' remove and restore menu items change that state.
            If _recordAttivo Then pModel.attivo = "S" Else pModel.attivo = "N"
            ' Only the date part of the current time is stored, so two edits on the same day
            ' record the same mod_data.
            pModel.mod_data = Now.Date
            pModel.mod_user = actUser.CF

            ' When DatiValidi(True) returns False, nothing is written and Aggiorna is not called,
            ' so the user's edits stay on screen.
            If pModel.DatiValidi(True) Then

                ' A codiceDitta of 0 marks a record that has never been saved; any other value is
                ' the key of an existing row to update.
                If codiceDitta = 0 Then
                    codR = archivioDB.Table_Ditte_Insert(pModel, True)
                Else
                    codR = archivioDB.Table_Ditte_Update(pModel, True)
                End If

                ' A negative result from insert or update means the save failed. The handler stops
                ' after the message and skips Aggiorna, so the edits are not lost.
                If codR < 0 Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2084, "Errore. Documento non salvato"))
                    Exit Sub
                End If

                ' After an insert, the returned key becomes the form's codiceDitta. If the insert
                ' returns 42, the next save takes the update branch with code 42 instead of
                ' inserting a second row.
                If codiceDitta = 0 Then
                    codiceDitta = codR
                End If

                ' Runs only after a successful write; it uses the key just stored, so a new record
                ' is shown under its assigned code.
                Aggiorna(False)
            End If


        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The question is asked only when _modificato is set. Answering Yes calls Aggiorna(False) to
    ''' replace the edits; answering No, or having no changes, does nothing.
    ''' </summary>
    Private Sub AnnullaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AnnullaToolStripButton.Click
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.Yes Then Aggiorna(False)
        End If
    End Sub

    ''' <summary>
    ''' Calls the form's own Reset method, not the Record_Ditte Reset used during save.
    ''' </summary>
    Private Sub ResetToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ResetToolStripButton.Click
        Reset()
    End Sub
#End Region

#Region "Menu"

    Private Sub mnuDocumento_Rimuovi_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Rimuovi.Click
        Try
            ' Passes "N" for the current codiceDitta. Only a result greater than 0 triggers
            ' Aggiorna; a result of 0 or less leaves the form as it is, without any message.
            If archivioDB.Ri_Dis_Attiva("Ditta", codiceDitta, "N", True) > 0 Then
                Aggiorna(False)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Ripristina_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Ripristina.Click
        Try
            ' Mirror of the remove handler with "S". Again the form is refreshed only when the
            ' call returns a value greater than 0.
            If archivioDB.Ri_Dis_Attiva("Ditta", codiceDitta, "S", True) > 0 Then
                Aggiorna(False)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuDocumento_Esci_Click(sender As System.Object, e As System.EventArgs) Handles mnuDocumento_Esci.Click
        ' Close raises the form's closing events, so any check for unsaved changes must run there;
        ' this handler does not check _modificato.
        Me.Close()
    End Sub


#End Region
End Class
