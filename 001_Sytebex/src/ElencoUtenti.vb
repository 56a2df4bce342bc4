''' <summary>
''' Elenco degli utenti (per l'amministratore): nuovo e modifica con UtenteEdit, assegnazione della
''' password con PwdChange (che attiva l'utente).
''' </summary>
Public Class ElencoUtenti

    ''' <summary>
    ''' Form title and buttons are passed through systemDB.get_VociLingua along with their designer
    ''' text, then the grid is filled; any exception is shown through ExceptionMessage and the form
    ''' stays open.
    ''' </summary>
    Private Sub ElencoUtenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ColoraForm(Me)
            Me.Text = systemDB.get_VociLingua(9999, Me.Text)
            ButtonNuovo.Text = systemDB.get_VociLingua(3054, ButtonNuovo.Text)
            ButtonModifica.Text = systemDB.get_VociLingua(9999, ButtonModifica.Text)
            ButtonPassword.Text = systemDB.get_VociLingua(9999, ButtonPassword.Text)
            ButtonEsci.Text = systemDB.get_VociLingua(9999, ButtonEsci.Text)
            Carica()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the grid to the whole Utenti table with an empty filter; it is called after each
    ''' dialog so that new users, edits and password changes show up.
    ''' </summary>
    Private Sub Carica()
        DataGridViewUtenti.DataSource = systemDB.GetDataTable("Utenti", "")
    End Sub

    ''' <summary>
    ''' Returns the UserID cell of the current grid row, or "" when no row is current, which the
    ''' callers treat as nothing selected.
    ''' </summary>
    Private Function UtenteSelezionato() As String
        If DataGridViewUtenti.CurrentRow Is Nothing Then Return ""
        Return DataGridViewUtenti.CurrentRow.Cells("UserID").Value.ToString
    End Function

    ''' <summary>
    ''' An empty userID opens UtenteEdit for a new user. ShowDialog is modal, so the grid reloads
    ''' only after the dialog has closed.
    ''' </summary>
    Private Sub ApriUtente(ByVal userID As String)
        Dim af As New UtenteEdit
        af.userName = userID
        af.ShowDialog(Me)
        af.Dispose()
        Carica()
    End Sub

    Private Sub ButtonNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuovo.Click
        Try
            ApriUtente("")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Also handles a double-click on a grid cell; when no row is selected it does nothing.
    ''' </summary>
    Private Sub ButtonModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModifica.Click, DataGridViewUtenti.CellDoubleClick
        Try
            If UtenteSelezionato() <> "" Then ApriUtente(UtenteSelezionato())
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' PwdChange gets PwdType.Utente and the selected UserID; when nothing is selected the handler
    ''' exits before the dialog is shown.
    ''' </summary>
    Private Sub ButtonPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPassword.Click
        Dim pwd As New PwdChange
        Try
            If UtenteSelezionato() = "" Then Exit Sub
            pwd.tipoPwd = PwdType.Utente
            pwd.userID = UtenteSelezionato()
            pwd.ShowDialog(Me)
            pwd.Dispose()
            Carica()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEsci.Click
        Me.Close()
    End Sub

End Class
