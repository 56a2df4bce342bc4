''' <summary>
''' A Windows Forms editor for one user record, which creates a new user when userName is empty and
''' otherwise loads and updates the user with that login through systemDB. On Load the form colours
''' itself, translates its captions, fills the type combo and then calls Aggiorna; this order
''' matters because Aggiorna and Carica set combo indexes that exist only after RiempiCombo has
''' bound its rows. Every text or type change calls CambiaStato("edit"), which enables both save
''' commands and raises the unsaved-changes flag that FormClosing checks. Saving trims and validates
''' the fields, builds a Utente and then inserts or updates it depending on userName.
''' </summary>
Public Class UtenteEdit

    ' ***********************************************************
    '
    '   Classe per la gestione anagrafica degli Utenti
    '
    ' ************************************************************

    Public userName As String
    ''' <summary>
    ''' Set to True only by CambiaStato("edit") and to False by CambiaStato("readOnly") or by a
    ''' successful save; FormClosing asks for confirmation only while it is True.
    ''' </summary>
    Private _modificato As Boolean = False       ' Indica se il dato è cambiato rispetto al DB

    ''' <summary>
    ''' Filling the text boxes here fires their TextChanged handlers and so raises the edit state,
    ''' which is why the method ends with CambiaStato("readOnly"); without that call the form would
    ''' open with save enabled and would prompt on close without any user change.
    ''' </summary>
    Private Sub Aggiorna()
        Try
            If userName <> "" Then
                Carica()
            Else
                Reset()
            End If

            ' LoginName and CF are locked for every existing user; this method never changes the
            ' enabled state of the two Timbro boxes.
            If userName <> "" Then              ' modifica
                TextBoxLoginName.Enabled = False
                TextBoxCF.Enabled = False
                ' Only an admin may change surname, name and type of an existing user, and only
                ' then are those captions given the mandatory-field colour.
                If actUser.IsAdmin Then         ' modifica utente sa
                    TextBoxCognome.Enabled = True
                    TextBoxNome.Enabled = True
                    ComboBoxTipo.Enabled = True
                    LabelCognome.ForeColor = coloreCampoObbligatorio
                    LabelNome.ForeColor = coloreCampoObbligatorio
                    LabelTipo.ForeColor = coloreCampoObbligatorio
                Else
                    TextBoxCognome.Enabled = False
                    TextBoxNome.Enabled = False
                    ComboBoxTipo.Enabled = False
                End If
            Else
                ' inserimento nuova utente
                TextBoxLoginName.Enabled = True
                TextBoxCF.Enabled = True
                TextBoxCognome.Enabled = True
                TextBoxNome.Enabled = True
                ComboBoxTipo.Enabled = True
                LabelLoginName.ForeColor = coloreCampoObbligatorio
                LabelCF.ForeColor = coloreCampoObbligatorio
                LabelCognome.ForeColor = coloreCampoObbligatorio
                LabelNome.ForeColor = coloreCampoObbligatorio
                LabelTipo.ForeColor = coloreCampoObbligatorio
            End If
            CambiaStato("readOnly")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Only "readOnly" and "edit" are recognised; any other string leaves the flag and the buttons
    ''' as they were.
    ''' </summary>
    Private Sub CambiaStato(ByVal newStato As String)
        Try
            Select Case newStato
                Case "readOnly"
                    _modificato = False
                    mnuUtente_Salva.Enabled = False
                    ToolStripButtonSalva.Enabled = False
                Case "edit"
                    _modificato = True
                    mnuUtente_Salva.Enabled = True
                    ToolStripButtonSalva.Enabled = True
            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each control's current caption is passed as the fallback text for get_VociLingua, so the
    ''' designer captions act as lookup keys; the form title uses the literal "Utente" instead.
    ''' </summary>
    Private Sub LeggiLabel()
        ' label e menu
        Me.Text = systemDB.get_VociLingua(9999, "Utente")
        mnuUtente.Text = systemDB.get_VociLingua(9999, mnuUtente.Text)
        mnuUtente_Salva.Text = systemDB.get_VociLingua(9999, mnuUtente_Salva.Text)
        mnuUtente_Esci.Text = systemDB.get_VociLingua(9999, mnuUtente_Esci.Text)

        ' Label e campi testo
        LabelLoginName.Text = systemDB.get_VociLingua(9999, LabelLoginName.Text)
        LabelCognome.Text = systemDB.get_VociLingua(9999, LabelCognome.Text)
        LabelNome.Text = systemDB.get_VociLingua(9999, LabelNome.Text)
        LabelCF.Text = systemDB.get_VociLingua(9999, LabelCF.Text)
        LabelTimbro.Text = systemDB.get_VociLingua(9999, LabelTimbro.Text)
        LabelTipo.Text = systemDB.get_VociLingua(9999, LabelTipo.Text)

        ' toolstrip
        ToolStripButtonSalva.Text = systemDB.get_VociLingua(9999, ToolStripButtonSalva.Text)
    End Sub
    Private Sub RiempiCombo()
        Dim dt As New DataTable
        Try
            With dt
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))

                ' Codes run from 1 to 3 in row order, so a combo index is always Codice - 1;
                ' Carica and the save handler depend on this, e.g. Tipo 2 maps to index 1 and back
                ' again.
                For i As Integer = 1 To 3
                    Dim row As DataRow = .NewRow
                    row.Item("Codice") = i
                    row.Item("Descrizione") = systemDB.get_VociLinguaElenco("TipoUtente", i)
                    .Rows.Add(row)
                Next
            End With

            With ComboBoxTipo
                .DataSource = dt
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 is Codice 1, so a new user defaults to the first type.
    ''' </summary>
    Private Sub Reset()
        TextBoxLoginName.Text = ""
        TextBoxCognome.Text = ""
        TextBoxNome.Text = ""
        TextBoxCF.Text = ""
        TextBoxTimbro1.Text = ""
        TextBoxTimbro2.Text = ""
        ComboBoxTipo.SelectedIndex = 0
    End Sub

    Private Sub Carica()
        Dim utente As New Utente
        Try
            ' If the lookup or a field assignment throws, the message is shown and the fields keep
            ' whatever was set before the failure; Aggiorna still goes on to lock the controls.
            utente = systemDB.Table_Utenti_Get(userName)
            TextBoxLoginName.Text = utente.UserID
            TextBoxCognome.Text = utente.Cognome
            TextBoxNome.Text = utente.Nome
            TextBoxCF.Text = utente.CF
            TextBoxTimbro1.Text = utente.Timbro1
            TextBoxTimbro2.Text = utente.Timbro2
            ' A Tipo outside 1 to 3 gives an invalid SelectedIndex, which throws and is handled by
            ' the Catch below.
            ComboBoxTipo.SelectedIndex = utente.Tipo - 1
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub Utente_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close and keeps the edits; any other answer lets the form close
        ' and discard them.
        If _modificato Then
            If Messaggio(TipoMsg.YesNo, systemDB.get_VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            Else

            End If
        Else

        End If

    End Sub

    Private Sub Utente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ColoraForm(Me)

            LeggiLabel()

            RiempiCombo()

            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Colours are reapplied on every resize, not just once at load.
    ''' </summary>
    Private Sub UtenteEdit_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ColoraForm(Me)
    End Sub

    Private Sub mnuUtente_Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtente_Salva.Click
        Dim nuovoUtente As New Utente
        Dim msgPwd As String = ""
        Dim retInt As Integer
        Try
            ' Trimmo i campi editabili
            TextBoxLoginName.Text = TextBoxLoginName.Text.Trim()
            TextBoxCognome.Text = TextBoxCognome.Text.Trim()
            TextBoxNome.Text = TextBoxNome.Text.Trim()
            TextBoxCF.Text = TextBoxCF.Text.Trim()
            TextBoxTimbro1.Text = TextBoxTimbro1.Text.Trim()
            TextBoxTimbro2.Text = TextBoxTimbro2.Text.Trim()

            ' Checks run in the order login, surname, name, CF; the first empty field gets the
            ' focus and the save stops there, while both Timbro fields are optional.
            If TextBoxLoginName.Text = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2025, "Campo obbligatorio"))
                TextBoxLoginName.Focus()
                Exit Sub
            End If

            If TextBoxCognome.Text = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2025, "Campo obbligatorio"))
                TextBoxCognome.Focus()
                Exit Sub
            End If

            If TextBoxNome.Text = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2025, "Campo obbligatorio"))
                TextBoxNome.Focus()
                Exit Sub
            End If

            If TextBoxCF.Text = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2025, "Campo obbligatorio"))
                TextBoxCF.Focus()
                Exit Sub
            End If

            ' Empty Timbro boxes leave those properties at whatever value Reset gives them.
            nuovoUtente.Reset()
            nuovoUtente.UserID = TextBoxLoginName.Text
            nuovoUtente.Cognome = TextBoxCognome.Text
            nuovoUtente.Nome = TextBoxNome.Text
            nuovoUtente.CF = TextBoxCF.Text
            If TextBoxTimbro1.Text <> "" Then
                nuovoUtente.Timbro1 = TextBoxTimbro1.Text
            End If
            If TextBoxTimbro2.Text <> "" Then
                nuovoUtente.Timbro2 = TextBoxTimbro2.Text
            End If
            ' Converts the combo index back to the 1-based type code from RiempiCombo, e.g. index
            ' 2 gives Tipo 3.
            nuovoUtente.Tipo = CShort(ComboBoxTipo.SelectedIndex + 1)



            ' In edit mode UserID is taken from the disabled login box, so it still holds the
            ' login loaded by Carica.
            If userName = "" Then       ' altrimenti è una modifica (non si possono modificare i dati personali se non log)
                retInt = systemDB.UserInsert(nuovoUtente)
            Else
                retInt = systemDB.UserUpdate(nuovoUtente)
            End If


            ' Only a positive result counts as success; zero or a negative value shows nothing and
            ' leaves the form open with its changes.
            If retInt > 0 Then
                Messaggio(TipoMsg.Info, systemDB.get_VociLingua(9999, "Modifica effettuata"))
                ' Only after an insert is the user told that the new account is disabled until a
                ' password is assigned.
                If userName = "" Then
                    ' in caso di insert faccio vedere all'utente che è disabilitato
                    msgPwd = systemDB.get_VociLingua(5177, "ATTENZIONE")
                    msgPwd = msgPwd & vbCrLf & systemDB.get_VociLingua(9999, "L'utente è disattivato per default.")
                    msgPwd = msgPwd & vbCrLf & systemDB.get_VociLingua(9999, "Per attivarlo assegnare una password.")
                    Messaggio(TipoMsg.Info, msgPwd)
                End If
                ' Clearing the flag before closing means FormClosing does not ask to discard
                ' changes that have just been saved.
                _modificato = False
                mnuUtente_Esci_Click(sender, e)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuUtente_Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUtente_Esci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' All seven change handlers mark the form as edited in the same way.
    ''' </summary>
    Private Sub TextBoxLoginName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLoginName.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxCognome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCognome.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxCF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCF.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxTimbro1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTimbro1.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub TextBoxTimbro2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTimbro2.TextChanged
        CambiaStato("edit")
    End Sub

    Private Sub ComboBoxTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipo.SelectedIndexChanged
        CambiaStato("edit")
    End Sub

    Private Sub ToolStripButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSalva.Click
        ' The toolbar button reuses the menu handler, so both run the same validation and save
        ' path.
        mnuUtente_Salva_Click(sender, e)
    End Sub
End Class
