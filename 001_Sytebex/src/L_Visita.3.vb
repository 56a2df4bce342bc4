' Prepares and runs a visit form. On Load, Aggiorna fills the three lookup combos and then takes
' one of three paths: a new record copied from a template code, a blank new record, or an existing
' record shown read-only with its previous and next codes. It then loads the grid, builds the
' title and applies limits based on the user type. CambiaStato is the one place that switches
' toolbar, menu and panel enablement between "readOnly" and "edit", and it sets the _modificato
' flag that FormClosing checks before letting the form close. The progress bar started in Aggiorna
' is closed in its Finally block, which then calls the one-shot new-judgement prompt.
Partial Public Class L_Visita
    Inherits System.Windows.Forms.Form

    Public Sub Aggiorna()
        Try
            MainMenu.ProgressBar_Attiva(301, 30, False, "", False)
            MainMenu.ProgressBar_Incrementa()

            ' Assigning DataSource to a ComboBox can raise selection events, so _formAttivo stays
            ' False while RiempiCombo binds the combos and is set back to True afterwards.
            _formAttivo = False
            RiempiCombo()
            _formAttivo = True

            ' Only the existing-record branch computes the adjacent codes, so a new record keeps
            ' both at 0.
            _codPrev = 0
            _codNext = 0

            MainMenu.ProgressBar_Incrementa()
            ' A codice of 0 means a new record, which is editable; any other value loads that
            ' record read-only.
            If codice = 0 Then
                _editabile = True
                If codiceModello <> 0 Then
                    Carica(codiceModello)
                    ' When _codiceDaSostituire is 0, the template's date is replaced by today's.
                    ' The picker's value is set directly to today's date, with no time part.
                    If _codiceDaSostituire = 0 Then
                        DateTimePickerData.Value = Now().Date
                    End If
                Else
                    ' A blank new record is marked active before Reset, so the title check below
                    ' never adds the removed suffix to it.
                    _recordAttivo = True
                    Reset()
                End If
                MainMenu.ProgressBar_Incrementa()

                ' Edit state sets _modificato to True, so closing a new record asks for
                ' confirmation even if nothing was typed.
                CambiaStato("edit")
            Else
                _editabile = False
                Carica(codice)
                ' The adjacent codes are computed within the records of codiceLavoratore, starting
                ' from the zeroed _codPrev and _codNext.
                CalcolaCodiciAdiacenti("L_Visita", codiceLavoratore, codice, _codPrev, _codNext)
                MainMenu.ProgressBar_Incrementa()
                CambiaStato("readOnly")
            End If

            CaricaGriglia()
            visualizzaRI()
            LeggiLabel()

            Me.Text = Me.Text & " - " & archivioDB.GetAttributo("L_nomeNascita", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)

            If Not _recordAttivo Then
                Me.Text = Me.Text & " - " & systemDB.VociLingua(9999, "RIMOSSO")
            End If

            ' These checks run after CambiaStato, so they override the remove and restore
            ' enablement it set. Any user type ranked above Amministratore_Light loses both items.
            If actUser.Tipo > TipoUtente.Amministratore_Light Then
                mnuDocumento_Rimuovi.Enabled = False
                mnuDocumento_Ripristina.Enabled = False
            End If

            ' CambiaStato never touches ButtonSelezionaE, so this stricter limit, above
            ' Amministratore, holds in both states.
            If actUser.Tipo > TipoUtente.Amministratore Then
                ButtonSelezionaE.Enabled = False
            End If

            MainMenu.ProgressBar_Incrementa()

        Catch ex As Exception
            ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
            ' Because this call sits in Finally, the judgement prompt still runs when loading
            ' fails partway.
            WizardNuovoGiudizio()
        End Try
    End Sub
    ''' <summary>
    ''' Clears _flagAttivaNuovoGiudizio before doing anything else, so the prompt is offered at most
    ''' once per setting of the flag. It is shown only for a nonzero worker and a user whose type is
    ''' exactly Amministratore. On Yes, it opens a new L_Giudizio (code 0) and passes the worker's
    ''' last judgement code.
    ''' </summary>
    Private Sub WizardNuovoGiudizio()
        Try
            If _flagAttivaNuovoGiudizio Then
                _flagAttivaNuovoGiudizio = False
                If codiceLavoratore <> 0 Then
                    If actUser.Tipo = TipoUtente.Amministratore Then
                        If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(9999, "Inserire il giudizio di idoneità?")) = MsgBoxResult.Yes Then
                            Dim k As Integer = 0
                            Dim ud As String = ""
                            ud = archivioDB.GetAttributo("L_codUltimoGiudizio", codiceLavoratore, #1/1/1900#, #1/1/1900#, "", 0)
                            ' A non-numeric attribute leaves k at 0. For example, "" gives 0 and
                            ' "57" gives 57.
                            If IsNumeric(ud) Then k = CInt(ud)
                            ApriScheda("L_Giudizio", 0, codiceLavoratore, k, "")
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each combo is bound to a two-column table (Codice as Int32, Descrizione as String), with
    ''' Codice as the value and Descrizione as the displayed text. Superalcol gets codes 1..max,
    ''' Fumo gets 1..4 and EsitoEsame gets 0..2.
    ''' </summary>
    Private Sub RiempiCombo()
        Try
            Dim DT1 As New DataTable() 'x Superalcol
            Dim DT2 As New DataTable() 'x Fumo
            Dim DT3 As New DataTable 'x StatoEsame
            With DT1
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))
                ' Index -1 supplies the number of entries. A value of "3" yields rows 1, 2 and 3,
                ' a value below 1 leaves the table empty, and non-numeric text makes CInt throw,
                ' which the Catch below handles.
                Dim max As Integer = CInt(systemDB.VociLinguaElenco("Superalcol", -1))
                Dim r As DataRow
                For k As Integer = 1 To max
                    r = .NewRow
                    r("Codice") = k
                    r("Descrizione") = systemDB.VociLinguaElenco("Superalcol", k)
                    .Rows.Add(r)
                Next
            End With
            With ComboBoxSuperalcol
                .DataSource = DT1
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            With DT2
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))
                Dim r As DataRow
                For k As Integer = 1 To 4
                    r = .NewRow
                    r("Codice") = k
                    r("Descrizione") = systemDB.VociLinguaElenco("Fumo", k)
                    .Rows.Add(r)
                Next
            End With

            With ComboBoxFumo
                .DataSource = DT2
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With

            With DT3
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))
                Dim r As DataRow
                ' These codes start at 0, unlike the other two lists, so setting SelectedIndex to
                ' 0 below selects code 0.
                For k As Integer = 0 To 2
                    r = .NewRow
                    r("Codice") = k
                    r("Descrizione") = systemDB.VociLinguaElenco("EsitoEsame", k)
                    .Rows.Add(r)
                Next
            End With

            With ComboBoxStatoEsame
                .DataSource = DT3
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With
            ComboBoxStatoEsame.SelectedIndex = 0

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closing proceeds unless there are unsaved changes and the user answers No to discarding
    ''' them.
    ''' </summary>
    Private Sub L_Visita_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub

    Private Sub L_Visita_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ColoraForm(Me)
            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Colouring is reapplied on every resize, as well as once on Load.
    ''' </summary>
    Private Sub L_Visita_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    ''' <summary>
    ''' Any string other than "readOnly" or "edit" skips both blocks and leaves _modificato
    ''' unchanged, but the settings after End Select still apply.
    ''' </summary>
    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            Select Case _stato
                Case "readOnly"
                    _modificato = False
                    AggiornaToolStripButton.Enabled = True
                    PrecedenteToolStripButton.Enabled = True
                    SuccessivoToolStripButton.Enabled = True
                    SalvaToolStripButton.Enabled = False
                    SalvaEsciToolStripButton.Enabled = False
                    AnnullaToolStripButton.Enabled = False
                    ResetToolStripButton.Enabled = False
                    mnuDocumento_Nuovo.Enabled = True
                    mnuDocumento_Modifica.Enabled = True
                    mnuDocumento_ApriLavoratore.Enabled = True
                    mnuDocumento_Rimuovi.Enabled = _recordAttivo
                    mnuDocumento_Ripristina.Enabled = Not _recordAttivo
                    mnuStampa.Enabled = True
                    mnuControllo.Enabled = True
                    ' The third argument is False in both states, so the two states differ only in
                    ' the second argument.
                    abilitaOggetti(Panel1, False, False)
                Case "edit"
                    _modificato = True
                    AggiornaToolStripButton.Enabled = False
                    PrecedenteToolStripButton.Enabled = False
                    SuccessivoToolStripButton.Enabled = False
                    SalvaToolStripButton.Enabled = True
                    SalvaEsciToolStripButton.Enabled = True
                    AnnullaToolStripButton.Enabled = True
                    ResetToolStripButton.Enabled = True
                    mnuDocumento_Nuovo.Enabled = False
                    mnuDocumento_Modifica.Enabled = False
                    mnuDocumento_ApriLavoratore.Enabled = False
                    mnuDocumento_Rimuovi.Enabled = False
                    mnuDocumento_Ripristina.Enabled = False
                    mnuStampa.Enabled = False
                    mnuControllo.Enabled = False
                    abilitaOggetti(Panel1, True, False)
            End Select

            ' These buttons stay usable in both states; printing Q is allowed only when the record
            ' is read-only.
            ButtonApriE.Enabled = True
            ButtonApriQ.Enabled = True
            ButtonSelezionaQ.Enabled = True
            ButtonStampaQ.Enabled = _stato = "readOnly"

            ' These fields are set after abilitaOggetti, so they stay read-only even when the
            ' panel is enabled for editing.
            TextBoxBMI.ReadOnly = True
            TextBoxPackYear.ReadOnly = True

            ' When the system parameter SysBloccaMenuCascata equals "S", these text boxes are
            ' disabled in both states, overriding the panel-wide enablement above.
            If systemDB(DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
                TextBoxTipo.Enabled = False
                TextBoxMotivo.Enabled = False
                TextBoxAlvo.Enabled = False
                TextBoxDiuresi.Enabled = False
                TextBoxDieta.Enabled = False
                TextBoxAlcolici.Enabled = False
                TextBoxSintomi1.Enabled = False
                TextBoxSintomi2.Enabled = False
                TextBoxSintomi3.Enabled = False
                TextBoxSintomi4.Enabled = False
                TextBoxSintomi5.Enabled = False
                TextBoxSintomi6.Enabled = False
                TextBoxSintomi7.Enabled = False
                TextBoxSintomi8.Enabled = False
                TextBoxSintomi9.Enabled = False
                TextBoxSintomi10.Enabled = False
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
