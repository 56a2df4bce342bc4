''' <summary>
''' Elenco delle connessioni a database server memorizzate nel DB di sistema: nuova connessione
''' (ConnessioneEdit), eliminazione e, con modoSelezione, scelta di una connessione
''' (connessioneScelta; tipo NoDb se l'utente annulla).
''' </summary>
Public Class ElencoConnessioni

    ''' <summary>
    ''' Set by the caller before ShowDialog. When False the Seleziona button is hidden, and
    ''' ButtonSeleziona_Click ignores double clicks on the grid too.
    ''' </summary>
    Friend modoSelezione As Boolean = False
    Friend connessioneScelta As New Connessione

    Private Sub ElencoConnessioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Cleared on load, so closing the window without a choice hands back the reset
            ' connection.
            connessioneScelta.reset()
            Me.Text = systemDB.VociLingua(9999, Me.Text)
            ButtonNuova.Text = systemDB.VociLingua(9999, ButtonNuova.Text)
            ButtonElimina.Text = systemDB.VociLingua(9999, ButtonElimina.Text)
            ButtonSeleziona.Text = systemDB.VociLingua(9999, ButtonSeleziona.Text)
            ButtonChiudi.Text = systemDB.VociLingua(9999, ButtonChiudi.Text)
            ButtonSeleziona.Visible = modoSelezione
            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub Aggiorna()
        ' The whole Connessioni table is read again on each call. Only Nome is shown, while the
        ' hidden Codice column is what CodiceSelezionato reads.
        DataGridViewElenco.DataSource = systemDB.GetDataTable("Connessioni", "")
        For Each col As DataGridViewColumn In DataGridViewElenco.Columns
            col.Visible = (col.Name = "Nome")
        Next
    End Sub

    ' codice della connessione della riga selezionata, 0 se nessuna
    Private Function CodiceSelezionato() As Integer
        ' Callers treat 0 as nothing selected and do nothing.
        If DataGridViewElenco.CurrentRow Is Nothing Then Return 0
        Return CInt(DataGridViewElenco.CurrentRow.Cells("Codice").Value)
    End Function

    Private Sub ButtonNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNuova.Click
        Try
            Using dlg As New ConnessioneEdit
                dlg.ShowDialog(Me)
            End Using
            ' Reloads whether or not the dialog saved anything, so a newly stored connection
            ' appears at once.
            Aggiorna()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonElimina.Click
        Try
            If CodiceSelezionato() = 0 Then Exit Sub
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(9999, "Eliminare la connessione?")) = MsgBoxResult.Yes Then
                ' The modal question keeps the grid from changing, so this second call returns the
                ' code that was just checked.
                systemDB.Table_Connessione_Delete(CodiceSelezionato())
                Aggiorna()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonSeleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleziona.Click, DataGridViewElenco.CellDoubleClick
        Try
            If Not modoSelezione OrElse CodiceSelezionato() = 0 Then Exit Sub
            ' The connection is read from the system DB by its code, not taken from the grid,
            ' which shows only the name.
            connessioneScelta = systemDB.Table_Connessione_Get(CodiceSelezionato())
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
