' Backs the company (ditta) editing form. Reset puts every field back to its default, and Carica
' fills the same controls from the record returned by archivioDB.Table_Ditte_Get. Nearly every
' edit control reports its change through CambiaStato("edit"), so values written by Reset, Carica
' and the lookup buttons raise those same change events. The lookup buttons copy values chosen in
' goCascata into the fields. The list grids, search boxes, mail buttons and archived-print buttons
' hand their work to the matching Apri, Cerca and print routines.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports GestioneDB

Partial Public Class Ditta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form back to a blank record: level index 2, the first parent entry, empty texts,
    ''' visit start today, period 12 and "complete" unchecked. Any exception stops the clearing at
    ''' the step that failed and is shown through ExceptionMessage instead of propagating.
    ''' </summary>
    Private Sub Reset()
        Try
            ' Level is set before parent. While _formAttivo is true, the level change refills the
            ' parent list through RiempiComboPadre, and index 0 then selects the first entry of
            ' that new list.
            Me.ComboBoxLivello.SelectedIndex = 2
            Me.ComboBoxPadre.SelectedIndex = 0
            Me.TextBoxRagSoc.Text = ""
            Me.TextBoxCodClass.Text = ""
            Me.TextBoxCodice.Text = ""
            Me.TextBoxCF.Text = ""
            Me.TextBoxPI.Text = ""

            Me.TextBoxS_Indirizzo.Text = ""
            Me.TextBoxS_Comune.Text = ""
            Me.TextBoxS_Prov.Text = ""
            Me.TextBoxS_CAP.Text = ""
            Me.TextBoxS_Telefono.Text = ""
            Me.TextBoxS_Fax.Text = ""
            Me.TextBoxS_CodIstat.Text = ""
            Me.TextBoxS_Email.Text = ""
            Me.TextBoxUL_Descrizione.Text = ""
            Me.TextBoxUL_Indirizzo.Text = ""
            Me.TextBoxUL_Comune.Text = ""
            Me.TextBoxUL_Prov.Text = ""
            Me.TextBoxUL_CAP.Text = ""
            Me.TextBoxUL_Telefono.Text = ""
            Me.TextBoxUL_Fax.Text = ""
            Me.TextBoxUL_CodIstat.Text = ""
            Me.TextBoxUL_ASL.Text = ""
            Me.TextBoxUL_Email.Text = ""
            Me.TextBoxUL_PEC.Text = ""
            Me.TextBoxUL_CodiceDest.Text = ""
            Me.TextBoxCodIstat.Text = ""
            Me.TextBoxLavorazione.Text = ""
            Me.TextBoxVoceInail.Text = ""
            Me.TextBoxAteco.Text = ""
            Me.TextBoxMed_Nome.Text = ""
            Me.TextBoxMed_Indirizzo.Text = ""
            Me.TextBoxMed_Telefono.Text = ""
            Me.TextBoxMed_Email.Text = ""
            Me.TextBoxMed_CF.Text = ""
            Me.MaskedTextBoxMed_DataNasc.Text = ""
            Me.TextBoxMed_LuogoNasc.Text = ""
            Me.TextBoxRSPP.Text = ""
            Me.TextBoxDatoreLav_Nome.Text = ""
            Me.TextBoxDatoreLav_Indirizzo.Text = ""
            Me.TextBoxDatoreLav_Qualifica.Text = ""
            Me.MaskedTextBoxDatoreLav_NatoIl.Text = ""
            Me.TextBoxDatoreLav_NatoA.Text = ""
            Me.TextBoxCicloProd.Text = ""
            Me.TextBoxCommenti.Text = ""
            ' Now.Date drops the time of day, so the picker holds midnight of today.
            Me.DateTimePickerVisiteInizio.Value = Now.Date
            ' The period is kept as text in a masked box, so the default is written as the string
            ' "12".
            Me.MaskedTextBoxVisitePeriodo.Text = "12"
            Me.CheckBoxVisite_Complete.Checked = False

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record with code codice into the form. It reads the active flag into _recordAttivo
    ''' and maps the stored level onto the combo. Date fields holding the record's empty markers are
    ''' turned into blank or default values. If an exception occurs, ExceptionMessage shows it and
    ''' the fields filled before the failure keep their new values.
    ''' </summary>
    Private Sub Carica(codice As Integer)
        ' This new instance is replaced straight away by the record that Table_Ditte_Get returns.
        Dim recDB As New Record_Ditte
        Dim livello As Integer
        Dim codPadre As Integer

        Try
            recDB = archivioDB.Table_Ditte_Get(codice, False)
            ' The first = assigns and the second compares. _recordAttivo is True only for exactly
            ' "S", and any other value, lowercase "s" included, gives False.
            _recordAttivo = recDB.attivo = "S"
            Me.TextBoxRagSoc.Text = recDB.ragSoc
            Me.TextBoxCodClass.Text = recDB.codClass
            Me.TextBoxCodice.Text = recDB.codifica
            Me.TextBoxCF.Text = recDB.cf
            Me.TextBoxPI.Text = recDB.pi

            livello = recDB.livello
            codPadre = recDB.codPadre
            ' Stored levels start at 1 and combo indexes at 0. For example, livello 3 gives index
            ' 2, the same entry Reset picks. A level outside the combo's range throws, and the
            ' remaining fields are left unloaded.
            Me.ComboBoxLivello.SelectedIndex = livello - 1
            ' For level 1 the parent list is refilled here directly rather than relying on the
            ' SelectedIndexChanged handler, which refills only while _formAttivo is true. For
            ' other levels the list already present is kept.
            If livello = 1 Then RiempiComboPadre()
            ' Selection is by value, not by position, so the parent is found only if codPadre is
            ' among the values of the list now loaded.
            Me.ComboBoxPadre.SelectedValue = codPadre

            Me.TextBoxS_Indirizzo.Text = recDB.s_indirizzo
            Me.TextBoxS_Comune.Text = recDB.s_comune
            Me.TextBoxS_Prov.Text = recDB.s_provincia
            Me.TextBoxS_CAP.Text = recDB.s_cap
            Me.TextBoxS_Telefono.Text = recDB.s_telefono
            Me.TextBoxS_Fax.Text = recDB.s_fax
            Me.TextBoxS_CodIstat.Text = recDB.s_codIstat
            Me.TextBoxS_Email.Text = recDB.s_email
            Me.TextBoxUL_Descrizione.Text = recDB.ul_descrizione
            Me.TextBoxUL_Indirizzo.Text = recDB.ul_indirizzo
            Me.TextBoxUL_Comune.Text = recDB.ul_comune
            Me.TextBoxUL_Prov.Text = recDB.ul_provincia
            Me.TextBoxUL_CAP.Text = recDB.ul_cap
            Me.TextBoxUL_Telefono.Text = recDB.ul_telefono
            Me.TextBoxUL_Fax.Text = recDB.ul_fax
            Me.TextBoxUL_CodIstat.Text = recDB.ul_codIstat
            Me.TextBoxUL_ASL.Text = recDB.ul_asl
            Me.TextBoxUL_Email.Text = recDB.ul_email
            Me.TextBoxUL_PEC.Text = recDB.ul_pec
            Me.TextBoxUL_CodiceDest.Text = recDB.ul_codice_dest

            Me.TextBoxCodIstat.Text = recDB.codIstat
            Me.TextBoxLavorazione.Text = recDB.lavorazione
            Me.TextBoxVoceInail.Text = recDB.voceInail
            Me.TextBoxAteco.Text = recDB.ateco
            Me.TextBoxMed_Nome.Text = recDB.med_nome
            Me.TextBoxMed_Indirizzo.Text = recDB.med_indirizzo
            Me.TextBoxMed_Telefono.Text = recDB.med_telefono
            Me.TextBoxMed_Email.Text = recDB.med_email
            Me.TextBoxMed_CF.Text = recDB.med_cf
            ' #1/1/1900# is the record's "no date" marker, and the mask is left empty for it.
            If recDB.med_dataNasc <> #1/1/1900# Then
                ' Two-digit day, two-digit month and four-digit year match the slashes of the date
                ' mask checked in the Validating handlers below.
                Me.MaskedTextBoxMed_DataNasc.Text = recDB.med_dataNasc.ToString("dd/MM/yyyy")
            Else
                Me.MaskedTextBoxMed_DataNasc.Text = ""
            End If
            Me.TextBoxMed_LuogoNasc.Text = recDB.med_luogoNasc

            Me.TextBoxRSPP.Text = recDB.RSPP
            Me.TextBoxDatoreLav_Nome.Text = recDB.datoreLav_nome
            Me.TextBoxDatoreLav_Indirizzo.Text = recDB.datoreLav_indirizzo
            Me.TextBoxDatoreLav_Qualifica.Text = recDB.datoreLav_qualifica
            ' #1/1/1900# means no birth date was stored, so the mask is cleared instead of
            ' showing it.
            If recDB.datoreLav_natoIl <> #1/1/1900# Then
                Me.MaskedTextBoxDatoreLav_NatoIl.Text = recDB.datoreLav_natoIl.ToString("dd/MM/yyyy")
            Else
                Me.MaskedTextBoxDatoreLav_NatoIl.Text = ""
            End If
            Me.TextBoxDatoreLav_NatoA.Text = recDB.datoreLav_natoA
            Me.TextBoxCicloProd.Text = recDB.cicloProd
            Me.TextBoxCommenti.Text = recDB.commenti
            ' The picker cannot show a year-1 date, so it shows today instead, as in Reset. The
            ' 1/1/1900 no-date marker is within its range and shown as it is.
            If recDB.visite_inizio <> New Date Then
                Me.DateTimePickerVisiteInizio.Value = recDB.visite_inizio.Date
            Else
                Me.DateTimePickerVisiteInizio.Value = Now.Date
            End If
            ' A numeric period becomes its plain text, for example 6 becomes "6".
            Me.MaskedTextBoxVisitePeriodo.Text = recDB.visite_periodo.ToString
            ' The flag is stored as "S" for yes. Any other value leaves the box unchecked.
            Me.CheckBoxVisite_Complete.Checked = (recDB.visite_complete = "S")

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like the other TextChanged handlers here, this one reports any text change, whether typed or
    ''' set by code, as an edit.
    ''' </summary>
    Private Sub TextBoxRagSoc_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRagSoc.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' Picks a company name from the DR cascade. _codiceRagSoc is cleared first, so it stays 0
    ''' unless the pick succeeds with codice2 "L". Any other result, or a failed lookup, leaves the
    ''' name text unchanged and the code at 0.
    ''' </summary>
    Private Sub ButtonLookupRagSoc_Click(sender As Object, e As EventArgs) Handles ButtonLookupRagSoc.Click
        Dim resC As resCascata
        Try
            _codiceRagSoc = 0
            resC = goCascata(TipoCascata.DR, "", "2", False)

            If resC.esito = 0 Then
                _codiceRagSoc = 0
                If resC.codice2 = "L" Then
                    ' The text is written before the code is parsed. If CInt throws, the new name
                    ' stays in the box while _codiceRagSoc remains 0.
                    Me.TextBoxRagSoc.Text = resC.testo
                    ' codice1 comes back as text and CInt converts it, for example "125" to 125.
                    ' Text that is not numeric throws, and ExceptionMessage reports it.
                    _codiceRagSoc = CInt(resC.codice1)
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub TextBoxCodClass_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCodClass.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxCodice_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCodice.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxCF_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCF.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxPI_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPI.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' Only while _formAttivo is true does a level change refill the parent list and mark the form
    ''' edited. When it is false, changes made by code leave both untouched.
    ''' </summary>
    Private Sub ComboBoxLivello_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxLivello.SelectedIndexChanged
        If _formAttivo Then
            RiempiComboPadre()
            CambiaStato("edit")
        End If
    End Sub

    ''' <summary>
    ''' Not guarded by _formAttivo, so a refill of the parent list that changes its selection also
    ''' counts as an edit.
    ''' </summary>
    Private Sub ComboBoxPadre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPadre.SelectedIndexChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxS_Indirizzo_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_Indirizzo.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxS_Comune_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_Comune.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' The trimmed commune text is used as the search key. On success (esito 0) the commune name
    ''' and its ISTAT code from codice1 replace both boxes, and each write raises its own edit
    ''' event. Province and CAP are not filled by this lookup.
    ''' </summary>
    Private Sub ButtonLookupS_Comune_Click(sender As Object, e As EventArgs) Handles ButtonLookupS_Comune.Click
        Dim resC As resCascata
        Try
            resC = goCascata(TipoCascata.C, Me.TextBoxS_Comune.Text.Trim, "", False)

            If resC.esito = 0 Then
                Me.TextBoxS_Comune.Text = resC.testo
                Me.TextBoxS_CodIstat.Text = resC.codice1
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub TextBoxS_Prov_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_Prov.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxS_CAP_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_CAP.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxS_Telefono_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_Telefono.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxS_Fax_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_Fax.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxS_CodIstat_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_CodIstat.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxS_Email_TextChanged(sender As Object, e As EventArgs) Handles TextBoxS_Email.TextChanged
        CambiaStato("edit")
    End Sub


    Private Sub TextBoxUL_Descrizione_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_Descrizione.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_Indirizzo_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_Indirizzo.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_Comune_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_Comune.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' Same commune lookup as the registered-office one, but it writes into the local-unit commune
    ''' and ISTAT code boxes.
    ''' </summary>
    Private Sub ButtonLookupUL_Comune_Click(sender As Object, e As EventArgs) Handles ButtonLookupUL_Comune.Click
        Dim resC As resCascata
        Try
            resC = goCascata(TipoCascata.C, Me.TextBoxUL_Comune.Text.Trim, "", False)

            If resC.esito = 0 Then
                Me.TextBoxUL_Comune.Text = resC.testo
                Me.TextBoxUL_CodIstat.Text = resC.codice1
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub TextBoxUL_Prov_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_Prov.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_CAP_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_CAP.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_Telefono_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_Telefono.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_Fax_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_Fax.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_CodIstat_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_CodIstat.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_ASL_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_ASL.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_Email_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_Email.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_PEC_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_PEC.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxUL_CodiceDest_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUL_CodiceDest.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxCodIstat_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCodIstat.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxLavorazione_TextChanged(sender As Object, e As EventArgs) Handles TextBoxLavorazione.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' Searches the P cascade with the trimmed text. On success only the description text is kept,
    ''' and no code is stored.
    ''' </summary>
    Private Sub ButtonLookupLavorazione_Click(sender As Object, e As EventArgs) Handles ButtonLookupLavorazione.Click
        Dim resC As resCascata
        Try
            resC = goCascata(TipoCascata.P, Me.TextBoxLavorazione.Text.Trim, "", False)

            If resC.esito = 0 Then
                Me.TextBoxLavorazione.Text = resC.testo
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub TextBoxVoceInail_TextChanged(sender As Object, e As EventArgs) Handles TextBoxVoceInail.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxAteco_TextChanged(sender As Object, e As EventArgs) Handles TextBoxAteco.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxMed_Nome_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMed_Nome.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxMed_Indirizzo_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMed_Indirizzo.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxMed_Telefono_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMed_Telefono.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxMed_Email_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMed_Email.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxMed_CF_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMed_CF.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub MaskedTextBoxMed_DataNasc_TextChanged(sender As Object, e As EventArgs) Handles MaskedTextBoxMed_DataNasc.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' The text "  /  /" is the mask with nothing typed, and it is accepted as an empty date.
    ''' Anything else must pass IsDate under the current culture, or the control beeps and Cancel
    ''' keeps focus in the box. For example, "05/03/1970" passes, while "31/02/1970" or a partial
    ''' "12/  /" is rejected. Exceptions are ignored without a message.
    ''' </summary>
    Private Sub MaskedTextBoxMed_DataNasc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MaskedTextBoxMed_DataNasc.Validating
        Try
            If Me.MaskedTextBoxMed_DataNasc.Text <> "  /  /" Then
                If Not IsDate(Me.MaskedTextBoxMed_DataNasc.Text) Then
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxMed_LuogoNasc_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMed_LuogoNasc.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' Its Handles clause ties it to TextBoxRSPP. The Rappr-named handlers that follow serve the
    ''' DatoreLav controls, as their Handles clauses show.
    ''' </summary>
    Private Sub TextBoxDatoreLav_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRSPP.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxRappr_Nome_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDatoreLav_Nome.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxRappr_Indirizzo_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDatoreLav_Indirizzo.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxRappr_Qualifica_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDatoreLav_Qualifica.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub MaskedTextBoxRappr_NatoIl_TextChanged(sender As Object, e As EventArgs) Handles MaskedTextBoxDatoreLav_NatoIl.TextChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' Same empty-mask and IsDate rules as the doctor's birth date field, applied to the employer's
    ''' birth date.
    ''' </summary>
    Private Sub MaskedTextBoxRappr_NatoIl_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MaskedTextBoxDatoreLav_NatoIl.Validating
        Try
            If Me.MaskedTextBoxDatoreLav_NatoIl.Text <> "  /  /" Then
                If Not IsDate(Me.MaskedTextBoxDatoreLav_NatoIl.Text) Then
                    Beep()
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxRappr_NatoA_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDatoreLav_NatoA.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxCommenti_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCommenti.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxCicloProd_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCicloProd.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub DateTimePickerVisiteInizio_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePickerVisiteInizio.ValueChanged
        CambiaStato("edit")
    End Sub

    Private Sub MaskedTextBoxVisitePeriodo_TextChanged(sender As Object, e As EventArgs) Handles MaskedTextBoxVisitePeriodo.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub CheckBoxVisite_Complete_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxVisite_Complete.CheckedChanged
        CambiaStato("edit")
    End Sub

    ''' <summary>
    ''' Double-clicking grids 0 to 5 runs the Apri handler with the same number, with the grid
    ''' passed on as sender.
    ''' </summary>
    Private Sub DataGridElenco_0_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridElenco_0.DoubleClick
        ButtonApri_0_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_1_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridElenco_1.DoubleClick
        ButtonApri_1_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_2_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridElenco_2.DoubleClick
        ButtonApri_2_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_3_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridElenco_3.DoubleClick
        ButtonApri_3_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_4_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridElenco_4.DoubleClick
        ButtonApri_4_Click(sender, e)
    End Sub

    Private Sub DataGridElenco_5_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridElenco_5.DoubleClick
        ButtonApri_5_Click(sender, e)
    End Sub

    'STAMPE
    Private Sub ButtonStampePrint_Click(sender As Object, e As System.EventArgs) Handles ButtonStampePrint.Click
        ' Users whose Tipo ranks above StdUser get message 2045 and nothing opens. Other users
        ' open element 6 through ApriElemento.
        If actUser.Tipo > TipoUtente.StdUser Then
            Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
            Exit Sub
        End If
        ApriElemento(6, True)
    End Sub

    Private Sub ButtonStampeDelete_Click(sender As Object, e As System.EventArgs) Handles ButtonStampeDelete.Click
        Dim retValue As Integer
        Dim codice As Integer = 0
        Try
            If actUser.Tipo > TipoUtente.StdUser Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2045, "Accesso negato. Rivolgersi all'amministratore di sistema."))
                Exit Sub
            End If

            ' With no row selected, codice stays 0 and nothing happens. A Codice cell that CInt
            ' cannot convert throws, and ExceptionMessage shows it.
            If DataGridElenco_6.SelectedRows.Count > 0 Then codice = CInt(DataGridElenco_6.SelectedRows(0).Cells("Codice").Value)
            If codice > 0 Then
                If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(2085, "Eliminare il documento archiviato?")) = MsgBoxResult.Yes Then
                    ' Deletion runs only after the user answers Yes. A return value above zero
                    ' counts as success and refreshes the lists through Aggiorna(False), while
                    ' zero or less shows message 2084.
                    retValue = archivioDB.Table_Stampa_Delete(codice, True)
                    If retValue > 0 Then
                        Messaggio(TipoMsg.Info, systemDB.get_VociLingua(9999, "Documento eliminato"))
                        Aggiorna(False)
                    Else
                        Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2084, "Errore. Documento non eliminato"))
                    End If
                End If
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Double-click goes through the print button handler, so the same user-type check applies.
    ''' </summary>
    Private Sub DataGridElenco_6_DoubleClick(sender As Object, e As System.EventArgs) Handles DataGridElenco_6.DoubleClick
        ButtonStampePrint_Click(sender, e)
    End Sub

    'TextBoxCerca - premendo INVIO innesca la ricerca
    Private Sub TextBoxCerca_0_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca_0.KeyDown
        ' Only the Enter key starts the search. The key event arguments are passed on as plain
        ' EventArgs to the Cerca handler with the same number.
        If e.KeyCode = Keys.Enter Then ButtonCerca_0_Click(sender, e)
    End Sub
    Private Sub TextBoxCerca_1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca_1.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonCerca_1_Click(sender, e)
    End Sub
    Private Sub TextBoxCerca_2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca_2.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonCerca_2_Click(sender, e)
    End Sub
    Private Sub TextBoxCerca_3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca_3.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonCerca_3_Click(sender, e)
    End Sub
    Private Sub TextBoxCerca_4_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca_4.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonCerca_4_Click(sender, e)
    End Sub
    Private Sub TextBoxCerca_5_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCerca_5.KeyDown
        If e.KeyCode = Keys.Enter Then ButtonCerca_5_Click(sender, e)
    End Sub



    ''' <summary>
    ''' A blank or whitespace-only address does nothing. Otherwise the trimmed address is opened as
    ''' a mailto link through the shell, which hands it to the mail program registered on the
    ''' system. If no handler can start, the exception goes to ExceptionMessage.
    ''' </summary>
    Private Sub ButtonSendMail_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSendMail.Click
        Dim email As String = ""

        Try
            email = TextBoxMed_Email.Text.Trim
            If email <> "" Then
                System.Diagnostics.Process.Start("mailto:" & email)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Same mailto behaviour, using the registered-office email box.
    ''' </summary>
    Private Sub ButtonS_SendMail_Click(sender As System.Object, e As System.EventArgs) Handles ButtonS_SendMail.Click
        Dim email As String = ""

        Try
            email = TextBoxS_Email.Text.Trim
            If email <> "" Then
                System.Diagnostics.Process.Start("mailto:" & email)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Same mailto behaviour, using the local-unit email box.
    ''' </summary>
    Private Sub ButtonUL_SendMail_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUL_SendMail.Click
        Dim email As String = ""

        Try
            email = TextBoxUL_Email.Text.Trim
            If email <> "" Then
                System.Diagnostics.Process.Start("mailto:" & email)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub
    ''' <summary>
    ''' Same mailto behaviour, using the local-unit PEC address.
    ''' </summary>
    Private Sub ButtonUL_SendMailPEC_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUL_SendMailPEC.Click
        Dim email As String = ""

        Try
            email = TextBoxUL_PEC.Text.Trim
            If email <> "" Then
                System.Diagnostics.Process.Start("mailto:" & email)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try
    End Sub

    'STAMPE PREDEFINITE
    Private Sub mnuStampe_ElencoMansioni_Click(sender As System.Object, e As System.EventArgs) Handles mnuStampe_ElencoMansioni.Click
        ' Nothing is printed while codiceDitta is 0. Otherwise the task-list print runs for that
        ' company through stampaSingola, and any exception is shown by ExceptionMessage.
        Try
            If codiceDitta <> 0 Then
                stampaSingola(TipoStampa.elencoMansioni, codiceDitta, 0, True, False)
            End If

        Catch ex As Exception
            ExceptionMessage(ex)

        End Try

    End Sub

End Class
