' Collects the details of a database connection (description, type, data source, user and
' password), checks that they are filled in and builds a connection string from them. In system
' mode the result is only kept in resConnessione for the caller; otherwise it is inserted through
' systemDB.Table_Connessione_Insert. Load colours the form, translates its captions, fills the
' type combo and then enters read-only state. Any later text or type change switches to edit
' state, which enables saving and makes closing ask for confirmation.
Imports LR
Public Class ConnessioneEdit
    ''' <summary>
    ''' Selects system mode: the description is hidden and not required, a different catalog is
    ''' written and nothing is inserted. It must be set before the form loads, because LeggiLabel
    ''' reads it.
    ''' </summary>
    Public connessioneDbSistema As Boolean = False
    'variabili classe
    Friend resConnessione As New Connessione
    ''' <summary>
    ''' Set only through CambiaStato or after a successful save, and read by FormClosing to decide
    ''' whether to prompt.
    ''' </summary>
    Private _modificato As Boolean = False
    Private Sub ConnessioneEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ColoraForm(Me)

            LeggiLabel()

            RiempiCombo()
            ' Binding the combo in RiempiCombo can raise SelectedIndexChanged, which marks the
            ' form as edited. This call must come last to clear that state.
            CambiaStato("readOnly")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub LeggiLabel()
        ' The mandatory-field colour marks the fields that the save checks.
        LabelDescrizione.ForeColor = coloreCampoObbligatorio
        LabelTipo.ForeColor = coloreCampoObbligatorio
        LabelDataSource.ForeColor = coloreCampoObbligatorio
        LabelUserID.ForeColor = coloreCampoObbligatorio
        LabelPassword.ForeColor = coloreCampoObbligatorio
        Me.Text = systemDB.VociLingua(9999, "Connessione")
        mnuConnessione.Text = systemDB.VociLingua(9999, mnuConnessione.Text)
        mnuConnessione_Salva.Text = systemDB.VociLingua(9999, mnuConnessione_Salva.Text)
        mnuConnessione_Annulla.Text = systemDB.VociLingua(9999, mnuConnessione_Annulla.Text)
        LabelDescrizione.Text = systemDB.VociLingua(9999, LabelDescrizione.Text)
        LabelTipo.Text = systemDB.VociLingua(9999, LabelTipo.Text)
        LabelDataSource.Text = systemDB.VociLingua(9999, LabelDataSource.Text)
        LabelUserID.Text = systemDB.VociLingua(9999, LabelUserID.Text)
        LabelPassword.Text = systemDB.VociLingua(9999, LabelPassword.Text)
        ' In system mode the description is neither shown nor validated.
        LabelDescrizione.Visible = Not connessioneDbSistema
        TextBoxDescrizione.Visible = Not connessioneDbSistema
        ToolStripButtonSalva.Text = systemDB.VociLingua(9999, ToolStripButtonSalva.Text)
    End Sub
    Private Sub RiempiCombo()
        Dim tabella As New DataTable
        Try
            'carico combo tipo database
            With tabella
                .Columns.Add("Codice", Type.GetType("System.Int32"))
                .Columns.Add("Descrizione", Type.GetType("System.String"))
                Dim row1 As DataRow
                ' Builds a single row with code 2. The save relies on row index 0 matching code 2.
                For n As Integer = 2 To 2
                    row1 = .NewRow
                    row1("Codice") = n
                    row1("Descrizione") = systemDB.VociLinguaElenco("TipoDB", n)
                    .Rows.Add(row1)
                Next
            End With
            With ComboBoxTipo
                .DataSource = tabella
                .ValueMember = "Codice"
                .DisplayMember = "Descrizione"
            End With
            ComboBoxTipo.SelectedIndex = 0
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub CambiaStato(ByVal newStato As String)
        Try
            Select Case newStato
                Case "readOnly"
                    _modificato = False
                    mnuConnessione_Salva.Enabled = False
                    ToolStripButtonSalva.Enabled = False
                Case "edit"
                    _modificato = True
                    mnuConnessione_Salva.Enabled = True
                    ToolStripButtonSalva.Enabled = True
            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub ConnessioneEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If _modificato Then
            ' Answering No keeps the form open with its edits. Answering Yes resets resConnessione
            ' so the caller does not get a half-done result.
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(5574, "Annullare le modifiche?")) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                resConnessione.reset()
            End If
        End If
    End Sub
    Private Sub ConnessioneEdit_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ColoraForm(Me)
    End Sub
    Private Sub mnuConnessione_Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnessione_Salva.Click
        'salvare record
        Dim tmpConnessione As New Connessione
        Dim tmpStringaDb As String = ""
        Dim res As Integer
        Try
            'tolgo spazi a inizio/fine parola
            TextBoxDescrizione.Text = TextBoxDescrizione.Text.Trim
            TextBoxDataSource.Text = TextBoxDataSource.Text.Trim
            TextBoxUserID.Text = TextBoxUserID.Text.Trim
            TextBoxPassword.Text = TextBoxPassword.Text.Trim
            'campi obbligatori
            If Not connessioneDbSistema Then 'se non sto definendo connessione sistema
                ' Fields are checked in screen order. The first empty one gets focus and the save
                ' stops there.
                If TextBoxDescrizione.Text = "" Then
                    Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2025, "Campo obbligatorio"))
                    TextBoxDescrizione.Focus() : Exit Sub
                End If
            End If
            If TextBoxDataSource.Text = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2025, "Campo obbligatorio"))
                TextBoxDataSource.Focus() : Exit Sub
            End If
            If TextBoxUserID.Text = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2025, "Campo obbligatorio"))
                TextBoxUserID.Focus() : Exit Sub
            End If
            If TextBoxPassword.Text = "" Then
                Messaggio(TipoMsg.Exclamation, systemDB.VociLingua(2025, "Campo obbligatorio"))
                TextBoxPassword.Focus() : Exit Sub
            End If
            'imposto campi da salvare
            tmpConnessione.reset() 'per primary key autoIncrement
            tmpConnessione.nome = TextBoxDescrizione.Text
            ' Maps the combo index to the database type by adding 2, so index 0 gives code 2, the
            ' only row loaded.
            tmpConnessione.tipo = CType(ComboBoxTipo.SelectedIndex + 2, DataAccess.Database.DbType)
            ' Only the SQLServer case builds a string. Any other type leaves tmpStringaDb empty.
            Select Case tmpConnessione.tipo
                Case DataAccess.Database.DbType.SQLServer
                    ' The builder quotes values that contain separators, so a password with ";" in
                    ' it stays a single value.
                    Dim csb As New System.Data.Common.DbConnectionStringBuilder()
                    csb("User ID") = TextBoxUserID.Text
                    csb("Password") = TextBoxPassword.Text
                    ' Chooses between two fixed catalog names, depending on the mode.
                    If connessioneDbSistema Then
                        csb("Initial Catalog") = "Sytebex_Sys"
                    Else
                        csb("Initial Catalog") = "Sytebex_File"
                    End If
                    csb("Data Source") = TextBoxDataSource.Text
                    csb("MultipleActiveResultSets") = "True"
                    tmpStringaDb = csb.ConnectionString
            End Select
            tmpConnessione.stringa = tmpStringaDb
            ' A result above zero means success. System mode sets it to 1 directly, while an
            ' insert returning zero or less leaves the form open with the edits.
            If connessioneDbSistema Then
                resConnessione = tmpConnessione
                res = 1
            Else
                res = systemDB.Table_Connessione_Insert(tmpConnessione)
            End If
            If res > 0 Then
                ' Cleared before closing so that FormClosing neither prompts nor resets the
                ' resConnessione that was just set.
                _modificato = False
                mnuConnessione_Annulla_Click(sender, e)
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub
    Private Sub mnuConnessione_Annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnessione_Annulla.Click
        Me.Close()
    End Sub
    'textbox modificata
    Private Sub TextBoxLoginName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDataSource.TextChanged
        CambiaStato("edit")
    End Sub
    Private Sub TextBoxCognome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxUserID.TextChanged
        CambiaStato("edit")
    End Sub
    Private Sub TextBoxNome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxPassword.TextChanged
        CambiaStato("edit")
    End Sub
    Private Sub TextBoxCF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDescrizione.TextChanged
        CambiaStato("edit")
    End Sub
    Private Sub TextBoxTimbro1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CambiaStato("edit")
    End Sub
    Private Sub TextBoxTimbro2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CambiaStato("edit")
    End Sub
    Private Sub ComboBoxTipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipo.SelectedIndexChanged
        CambiaStato("edit")
    End Sub
    ''' <summary>
    ''' The toolbar button runs the same save as the menu item.
    ''' </summary>
    Private Sub ToolStripButtonSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSalva.Click
        mnuConnessione_Salva_Click(sender, e)
    End Sub
End Class
