' Shows one risk record in a form that is either read-only or editable. On load the record's
' progressivo is copied into _codiceTemp, and Aggiorna uses it to pick a mode: 0 runs Reset and
' opens edit mode, 999 opens edit mode without Reset, and any other value runs Carica and opens
' read-only mode. CambiaStato sets _stato and _modificato, switches the toolbar buttons and the
' panel controls, and can lock a fixed group of text boxes through a system parameter. LeggiLabel
' then relabels the form by state, and FormClosing uses _modificato to decide whether to ask
' before closing.
Partial Public Class DL_Rischio
    Inherits System.Windows.Forms.Form

    Public Sub Aggiorna()
        ' Every step advances the progress bar, and the Finally block turns it off whether the
        ' load succeeds or throws.
        Try
            ' mostro la Progress Bar
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)

            ' riporto lo stato dell'oggetto allo stato iniziale
            MainMenu.ProgressBar_Incrementa()
            _formAttivo = False
            _formAttivo = True

            MainMenu.ProgressBar_Incrementa()
            ' Example: _codiceTemp = 0 runs Reset and then edit mode, 999 skips both Reset and
            ' Carica, and 42 runs Carica and then read-only mode.
            If _codiceTemp = 0 Then
                Reset()
                MainMenu.ProgressBar_Incrementa()
                CambiaStato("edit")
            Else
                If _codiceTemp = 999 Then
                    MainMenu.ProgressBar_Incrementa()
                    CambiaStato("edit")
                Else
                    Carica()
                    MainMenu.ProgressBar_Incrementa()
                    CambiaStato("readOnly")
                End If
            End If
            ' These calls must follow CambiaStato, because LeggiLabel colours the label according
            ' to _stato.
            CambiaClassificazioneRischio()
            CambiaTipoAgente()
            ' LeggiLabel sets Me.Text to a fixed caption, so appending etichetta afterwards keeps
            ' the title from growing each time Aggiorna runs again.
            LeggiLabel()

            'aggiorna il titolo della form
            Me.Text = Me.Text & " - " & etichetta

            MainMenu.ProgressBar_Incrementa()

        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            ' This runs even after ExceptionMessage, so the bar never stays active after a
            ' failure.
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

    Private Sub DL_Rischio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CambiaStato("edit") sets _modificato, so closing the form from edit mode always asks for
        ' confirmation; read-only mode closes without asking.
        If _modificato Then
            ' Answering No cancels the close and keeps the form open; Yes lets it close without
            ' saving.
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub

    Private Sub DL_Rischio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ColoraForm(Me)
            _formAttivo = True

            ' Aggiorna branches on _codiceTemp, so this value must be set before the call.
            _codiceTemp = actRischio.progressivo

            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub DL_Rischio_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' Any string other than "readOnly" or "edit" is still stored in _stato, but it leaves the
    ''' buttons and panel unchanged; the parameter lock below runs in every case.
    ''' </summary>
    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            Select Case _stato

                Case "readOnly"
                    _modificato = False
                    AggiornaToolStripButton.Enabled = True
                    SalvaToolStripButton.Enabled = False
                    SalvaNewToolStripButton.Enabled = False
                    AnnullaToolStripButton.Enabled = False
                    ResetToolStripButton.Enabled = False
                    ' In read-only mode the Modifica menu is available only when editabile is
                    ' true.
                    mnuDocumento_Modifica.Enabled = editabile
                    abilitaOggetti(Panel1, False, False)

                Case "edit"
                    _modificato = True
                    AggiornaToolStripButton.Enabled = False
                    SalvaToolStripButton.Enabled = True
                    SalvaNewToolStripButton.Enabled = True
                    AnnullaToolStripButton.Enabled = True
                    ResetToolStripButton.Enabled = True
                    mnuDocumento_Modifica.Enabled = False
                    abilitaOggetti(Panel1, True, False)
            End Select

            '' ************************************************************************
            '' controllo se modificare o meno in base al bloccaMenuCascata.
            '' ----------------------------------------------------------------------->>
            If systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
                ' These boxes are disabled after abilitaOggetti has enabled the panel, so they
                ' stay locked even in edit mode; moving this block above the Select would let the
                ' panel re-enable them.
                Me.TextBoxRischio.Enabled = False
                Me.TextBoxUM.Enabled = False
                Me.TextBoxStima.Enabled = False
                Me.TextBoxNCas_1.Enabled = False
                Me.TextBoxNCas_2.Enabled = False
                Me.TextBoxNCas_3.Enabled = False
                Me.TextBoxNCas_4.Enabled = False
                Me.TextBoxNCas_5.Enabled = False
                Me.TextBoxNCas_6.Enabled = False
                Me.TextBoxNCas_7.Enabled = False
                Me.TextBoxNCas_8.Enabled = False
                Me.TextBoxNCas_9.Enabled = False
                Me.TextBoxNCas_10.Enabled = False
                Me.TextBoxNCas_11.Enabled = False
                Me.TextBoxNCas_12.Enabled = False
                Me.TextBoxUM_1.Enabled = False
                Me.TextBoxUM_2.Enabled = False
                Me.TextBoxUM_3.Enabled = False
                Me.TextBoxUM_4.Enabled = False
                Me.TextBoxUM_5.Enabled = False
                Me.TextBoxUM_6.Enabled = False
                Me.TextBoxUM_7.Enabled = False
                Me.TextBoxUM_8.Enabled = False
                Me.TextBoxUM_9.Enabled = False
                Me.TextBoxUM_10.Enabled = False
                Me.TextBoxUM_11.Enabled = False
                Me.TextBoxUM_12.Enabled = False
                '' ************************************************************************
            End If

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub LeggiLabel()
        Try
            ' The label gets the mandatory-field colour only in edit mode, so this must run after
            ' CambiaStato.
            If _stato = "edit" Then
                Me.LabelRischio.ForeColor = coloreCampoObbligatorio
            Else
                Me.LabelRischio.ForeColor = System.Drawing.SystemColors.ControlText
            End If

            ' This replaces whatever title was there before, which Aggiorna relies on before it
            ' appends etichetta.
            Me.Text = systemDB.VociLingua(9999, "Rischio")

            mnuDocumento.Text = systemDB.VociLingua(5581, mnuDocumento.Text)                 ' "&Documento")
            mnuDocumento_Esci.Text = systemDB.VociLingua(3634, mnuDocumento_Esci.Text)         ' "&Chiudi")

            AggiornaToolStripButton.Text = systemDB.VociLingua(5563, AggiornaToolStripButton.Text)  ' "(A&)Aggiorna"
            SalvaToolStripButton.Text = systemDB.VociLingua(3014, SalvaToolStripButton.Text)        ' "(S)Salva"
            SalvaNewToolStripButton.Text = systemDB.VociLingua(9999, SalvaNewToolStripButton.Text)  ' "(N)Salva e Nuovo"
            AnnullaToolStripButton.Text = systemDB.VociLingua(2031, AnnullaToolStripButton.Text)   ' "(U)Annulla le modifiche"
            ResetToolStripButton.Text = systemDB.VociLingua(3684, ResetToolStripButton.Text)        '"(R)Rimuovi (azzera) Tutto")

            ' Each label passes its own current text as the second argument to VociLingua.
            Me.LabelRischio.Text = systemDB.VociLingua(9999, Me.LabelRischio.Text)
            Me.LabelMisura.Text = systemDB.VociLingua(9999, Me.LabelMisura.Text)
            Me.LabelUM.Text = systemDB.VociLingua(9999, Me.LabelUM.Text)
            Me.LabelStima.Text = systemDB.VociLingua(9999, Me.LabelStima.Text)
            Me.LabelData.Text = systemDB.VociLingua(9999, Me.LabelData.Text)
            Me.LabelColonna1.Text = systemDB.VociLingua(9999, Me.LabelColonna1.Text)
            Me.LabelQtaAnno.Text = systemDB.VociLingua(9999, Me.LabelQtaAnno.Text)
            Me.LabelUM_.Text = systemDB.VociLingua(9999, Me.LabelUM_.Text)
            Me.LabelMetodo.Text = systemDB.VociLingua(9999, Me.LabelMetodo.Text)
            Me.LabelTempo.Text = systemDB.VociLingua(9999, Me.LabelTempo.Text)
            Me.LabelInizio.Text = systemDB.VociLingua(9999, Me.LabelInizio.Text)
            Me.LabelFine.Text = systemDB.VociLingua(9999, Me.LabelFine.Text)
            Me.LabelCommenti.Text = systemDB.VociLingua(9999, Me.LabelCommenti.Text)

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This button is enabled only in read-only mode, and it reruns Aggiorna with the same
    ''' _codiceTemp, which reloads the record.
    ''' </summary>
    Private Sub AggiornaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiornaToolStripButton.Click
        Aggiorna()
    End Sub

End Class 'End Form DL_Rischio
