' Prepares the medical-visit form for display and keeps its derived fields in step with what the
' user types. LeggiLabel colours the date and type labels according to _editabile, then sets the
' caption of every menu item, toolbar button, tab, group box, label, check box and tooltip through
' systemDB.VociLingua. aggiornaBMI and aggiornaPackYear each recompute a read-only value from the
' current contents of the masked input boxes and write it to its text box. Every method traps its
' own exceptions and shows them through ExceptionMessage, so a failure leaves the affected
' controls showing what they showed before. The refresh toolbar button only hands control to
' Aggiorna.
Imports GestioneDB
Partial Public Class L_Visita
    Inherits System.Windows.Forms.Form

    Private Sub LeggiLabel()
        Try
            ' colori
            If _editabile Then
                LabelData.ForeColor = coloreCampoObbligatorio
                LabelTipo.ForeColor = coloreCampoObbligatorio
            Else
                LabelData.ForeColor = SystemColors.ControlText
                LabelTipo.ForeColor = SystemColors.ControlText
            End If

            ' The form title passes a fixed Italian string as the second argument, as do
            ' LabelAltriSintomi and the tooltips further down. Most other controls pass their own
            ' current Text, so those captions depend on what the designer or an earlier call left
            ' in the control.
            Me.Text = systemDB.VociLingua(4061, "Visita medica")

            mnuDocumento.Text = systemDB.VociLingua(5581, mnuDocumento.Text)
            mnuDocumento_Nuovo.Text = systemDB.VociLingua(3054, mnuDocumento_Nuovo.Text)
            mnuDocumento_Modifica.Text = systemDB.VociLingua(1070, mnuDocumento_Modifica.Text)
            mnuDocumento_ApriLavoratore.Text = systemDB.VociLingua(9999, mnuDocumento_ApriLavoratore.Text)
            mnuDocumento_Rimuovi.Text = systemDB.VociLingua(1045, mnuDocumento_Rimuovi.Text)
            mnuDocumento_Ripristina.Text = systemDB.VociLingua(1046, mnuDocumento_Ripristina.Text)
            mnuDocumento_Esci.Text = systemDB.VociLingua(3634, mnuDocumento_Esci.Text)
            mnuStampa.Text = systemDB.VociLingua(9999, mnuStampa.Text)
            mnuControllo.Text = systemDB.VociLingua(3071, mnuControllo.Text)

            AggiornaToolStripButton.Text = systemDB.VociLingua(5563, AggiornaToolStripButton.Text)
            PrecedenteToolStripButton.Text = systemDB.VociLingua(9999, PrecedenteToolStripButton.Text)
            SuccessivoToolStripButton.Text = systemDB.VociLingua(9999, SuccessivoToolStripButton.Text)

            SalvaToolStripButton.Text = systemDB.VociLingua(3014, SalvaToolStripButton.Text)
            SalvaEsciToolStripButton.Text = systemDB.VociLingua(9999, SalvaEsciToolStripButton.Text)
            AnnullaToolStripButton.Text = systemDB.VociLingua(2031, AnnullaToolStripButton.Text)
            ResetToolStripButton.Text = systemDB.VociLingua(3684, ResetToolStripButton.Text)

            TabPage1.Text = systemDB.VociLingua(9999, TabPage1.Text)
            LabelData.Text = systemDB.VociLingua(9999, LabelData.Text)
            LabelTipo.Text = systemDB.VociLingua(9999, LabelTipo.Text)
            LabelMotivo.Text = systemDB.VociLingua(9999, LabelMotivo.Text)

            ' The six risk-type buttons take their captions from the "TipoRischio" list by
            ' position, with indexes 0 to 5 matching the button suffixes. If the entries in that
            ' list are reordered, the buttons are relabelled without any change here.
            RadioButtonRischi_0.Text = systemDB.VociLinguaElenco("TipoRischio", 0)
            RadioButtonRischi_1.Text = systemDB.VociLinguaElenco("TipoRischio", 1)
            RadioButtonRischi_2.Text = systemDB.VociLinguaElenco("TipoRischio", 2)
            RadioButtonRischi_3.Text = systemDB.VociLinguaElenco("TipoRischio", 3)
            RadioButtonRischi_4.Text = systemDB.VociLinguaElenco("TipoRischio", 4)
            RadioButtonRischi_5.Text = systemDB.VociLinguaElenco("TipoRischio", 5)

            CheckBoxAltriRischi_1.Text = systemDB.VociLingua(9999, CheckBoxAltriRischi_1.Text)
            CheckBoxAltriRischi_2.Text = systemDB.VociLingua(9999, CheckBoxAltriRischi_2.Text)
            CheckBoxAltriRischi_3.Text = systemDB.VociLingua(5389, CheckBoxAltriRischi_3.Text)
            CheckBoxAltriRischi_4.Text = systemDB.VociLingua(5735, CheckBoxAltriRischi_4.Text)
            CheckBoxAltriRischi_5.Text = systemDB.VociLingua(9999, CheckBoxAltriRischi_5.Text)

            TabPage2.Text = systemDB.VociLingua(9999, TabPage2.Text)
            GroupBoxEsameObiettivo.Text = systemDB.VociLingua(9999, GroupBoxEsameObiettivo.Text)
            GroupBoxAggAnamnestico.Text = systemDB.VociLingua(9999, GroupBoxAggAnamnestico.Text)
            GroupBoxSintomatologia.Text = systemDB.VociLingua(9999, GroupBoxSintomatologia.Text)

            LabelPeso.Text = systemDB.VociLingua(9999, LabelPeso.Text)
            LabelAltezza.Text = systemDB.VociLingua(9999, LabelAltezza.Text)
            LabelBMI.Text = systemDB.VociLingua(9999, LabelBMI.Text)
            LabelPressioneArteriosa.Text = systemDB.VociLingua(9999, LabelPressioneArteriosa.Text)
            LabelFrequenzaCardiaca.Text = systemDB.VociLingua(9999, LabelFrequenzaCardiaca.Text)
            LabelAlvo.Text = systemDB.VociLingua(9999, LabelAlvo.Text)
            LabelDiuresi.Text = systemDB.VociLingua(9999, LabelDiuresi.Text)
            LabelDieta.Text = systemDB.VociLingua(9999, LabelDieta.Text)
            LabelCaffe.Text = systemDB.VociLingua(9999, LabelCaffe.Text)
            LabelSuperalcol.Text = systemDB.VociLingua(9999, LabelSuperalcol.Text)
            LabelAlcolici.Text = systemDB.VociLingua(9999, LabelAlcolici.Text)
            LabelFumo.Text = systemDB.VociLingua(9999, LabelFumo.Text)
            LabelFumoNumSigG.Text = systemDB.VociLingua(9999, LabelFumoNumSigG.Text)
            LabelFumoAnni.Text = systemDB.VociLingua(9999, LabelFumoAnni.Text)
            LabelFumoAnniEx.Text = systemDB.VociLingua(9999, LabelFumoAnniEx.Text)
            LabelPackYear.Text = systemDB.VociLingua(9999, LabelPackYear.Text)
            LabelSintomi.Text = systemDB.VociLingua(9999, LabelSintomi.Text)
            LabelMesi.Text = systemDB.VociLingua(9999, LabelMesi.Text)
            LabelCompatibile.Text = systemDB.VociLingua(9999, LabelCompatibile.Text)
            LabelAltriSintomi.Text = systemDB.VociLingua(5158, "Raccordo anamnestico/Note")

            CheckBoxInsonnia.Text = systemDB.VociLingua(9999, CheckBoxInsonnia.Text)
            CheckBoxIpnotici.Text = systemDB.VociLingua(9999, CheckBoxIpnotici.Text)
            CheckBoxIpertensione.Text = systemDB.VociLingua(9999, CheckBoxIpertensione.Text)
            CheckBoxTerapiaIpertensione.Text = systemDB.VociLingua(9999, CheckBoxTerapiaIpertensione.Text)

            TabPage3.Text = systemDB.VociLingua(9999, TabPage3.Text)

            LabelEsami.Text = systemDB.VociLingua(9999, LabelEsami.Text)
            LabelQuestionari.Text = systemDB.VociLingua(9999, LabelQuestionari.Text)

            ButtonStatoEsame.Text = systemDB.VociLingua(9999, ButtonStatoEsame.Text)

            ' The two "select" buttons, for exams (E) and questionnaires (Q), share one tooltip
            ' text, and so do the two "open" buttons. Each control still needs its own SetToolTip
            ' call.
            ToolTip1.SetToolTip(ButtonSelezionaE, systemDB.VociLingua(9999, "Inverti selezione"))
            ToolTip1.SetToolTip(ButtonApriE, systemDB.VociLingua(9999, "Apri elemento"))
            ToolTip1.SetToolTip(ButtonSelezionaQ, systemDB.VociLingua(9999, "Inverti selezione"))
            ToolTip1.SetToolTip(ButtonApriQ, systemDB.VociLingua(9999, "Apri elemento"))
            ToolTip1.SetToolTip(ButtonStampaQ, systemDB.VociLingua(9999, "Stampa questionari selezionati"))
            ToolTip1.SetToolTip(ButtonInserisciAnamPat, systemDB.VociLingua(9999, "Inserisci Anamnesi Patologica"))

            TabPage4.Text = systemDB.VociLingua(9999, TabPage4.Text)
            RadioButtonRI_0.Text = systemDB.VociLingua(9999, RadioButtonRI_0.Text)
            RadioButtonRI_1.Text = systemDB.VociLingua(9999, RadioButtonRI_1.Text)
            RadioButtonRI_2.Text = systemDB.VociLingua(9999, RadioButtonRI_2.Text)

            LabelRi1.Text = systemDB.VociLingua(9999, LabelRi1.Text)
            LabelRi2.Text = systemDB.VociLingua(9999, LabelRi2.Text)
            LabelRi3.Text = systemDB.VociLingua(9999, LabelRi3.Text)
            LabelRi4.Text = systemDB.VociLingua(9999, LabelRi4.Text)
            LabelRi5.Text = systemDB.VociLingua(9999, LabelRi5.Text)
            LabelRi6.Text = systemDB.VociLingua(9999, LabelRi6.Text)
            LabelRi7.Text = systemDB.VociLingua(9999, LabelRi7.Text)
            LabelRi8.Text = systemDB.VociLingua(9999, LabelRi8.Text)
            LabelRi9.Text = systemDB.VociLingua(9999, LabelRi9.Text)
            LabelRi10.Text = systemDB.VociLingua(9999, LabelRi10.Text)
            LabelRi11.Text = systemDB.VociLingua(9999, LabelRi11.Text)
            LabelRi12.Text = systemDB.VociLingua(9999, LabelRi12.Text)
            LabelRi13.Text = systemDB.VociLingua(9999, LabelRi13.Text)
            LabelRi14.Text = systemDB.VociLingua(9999, LabelRi14.Text)
            LabelRi15.Text = systemDB.VociLingua(9999, LabelRi15.Text)
            LabelRi16.Text = systemDB.VociLingua(9999, LabelRi16.Text)
            LabelRi17.Text = systemDB.VociLingua(9999, LabelRi17.Text)
            LabelRi18.Text = systemDB.VociLingua(9999, LabelRi18.Text)
            LabelRi19.Text = systemDB.VociLingua(9999, LabelRi19.Text)
            LabelRi20.Text = systemDB.VociLingua(9999, LabelRi20.Text)
            LabelRi21.Text = systemDB.VociLingua(9999, LabelRi21.Text)
            LabelRi22.Text = systemDB.VociLingua(9999, LabelRi22.Text)
            LabelRi23.Text = systemDB.VociLingua(9999, LabelRi23.Text)
            LabelRi24.Text = systemDB.VociLingua(9999, LabelRi24.Text)
            LabelRi25.Text = systemDB.VociLingua(9999, LabelRi25.Text)
            LabelRi26.Text = systemDB.VociLingua(9999, LabelRi26.Text)
            LabelRi27.Text = systemDB.VociLingua(9999, LabelRi27.Text)
            LabelRi28.Text = systemDB.VociLingua(9999, LabelRi28.Text)
            LabelRi29.Text = systemDB.VociLingua(9999, LabelRi29.Text)
            LabelRi30.Text = systemDB.VociLingua(9999, LabelRi30.Text)

            TabPage5.Text = systemDB.VociLingua(9999, TabPage5.Text)

            LabelConclusioni.Text = systemDB.VociLingua(5665, LabelConclusioni.Text)
            LabelConsigli.Text = systemDB.VociLingua(5159, LabelConsigli.Text)
            LabelNote.Text = systemDB.VociLingua(9999, LabelNote.Text)
            LabelCommenti.Text = systemDB.VociLingua(9999, LabelCommenti.Text)

        Catch ex As Exception
            ' All captions are set inside one Try block. An exception partway through skips every
            ' assignment after it, and those controls keep their earlier text.
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the BMI shown on the form from whatever is currently in the weight and height
    ''' boxes.
    ''' </summary>
    Private Sub aggiornaBMI()
        Try
            ' The raw Text of both masked boxes goes to calcolaBMI without validation here, so how
            ' blank or partial input is handled is decided there. If calcolaBMI throws, TextBoxBMI
            ' keeps its previous value.
            Me.TextBoxBMI.Text = calcolaBMI(Me.MaskedTextBoxPeso.Text, MaskedTextBoxAltezza.Text)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Recomputes the pack-year figure from cigarettes per day and years of smoking. The
    ''' calculation runs on a new local Record_Lav_Visite rather than on any record the form holds.
    ''' </summary>
    Private Sub aggiornaPackYear()
        Try
            Dim rec As Record_Lav_Visite
            rec = New Record_Lav_Visite
            ' Reset(True) gives the scratch record its starting values, so any field not filled in
            ' below keeps whatever Reset set.
            rec.Reset(True)

            ' A value is copied only when the box text is numeric, and a blank or non-numeric box
            ' leaves the field at its reset value. CInt rounds fractional input to the nearest
            ' integer, with halves going to the even number, so "12.5" becomes 12 and "13.5"
            ' becomes 14. A number too large for Integer throws, the exception is caught below,
            ' and the pack-year box stays unchanged.
            If IsNumeric(MaskedTextBoxFumoNumSigG.Text) Then
                rec.fumo_numSigG = CInt(MaskedTextBoxFumoNumSigG.Text)
            End If
            If IsNumeric(MaskedTextBoxFumoAnni.Text) Then
                rec.fumo_anni = CInt(MaskedTextBoxFumoAnni.Text)
            End If

            ' PackYear works only from the fields filled in above. The ex-smoker years box on the
            ' form plays no part in this result.
            TextBoxPackYear.Text = rec.PackYear()

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The refresh button only delegates to Aggiorna.
    ''' </summary>
    Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Aggiorna()
    End Sub

End Class
