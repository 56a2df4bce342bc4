''' <summary>
''' Scelta di uno degli archivi contenuti in una connessione a database server (elenco da
''' DbArchivio.GetElencoArchivi). Dopo ShowDialog: codiceScelto (-1 se annullato) e nomeScelto.
''' </summary>
Public Class ElencoArchivi

    ''' <summary>
    ''' Set by the caller before ShowDialog. Its tipo and stringa choose the server whose archives
    ''' are listed, and its nome is appended to the title.
    ''' </summary>
    Friend connessione As New Connessione
    Friend codiceScelto As Integer = -1
    Friend nomeScelto As String = ""

    Private Sub ElencoArchivi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = systemDB.VociLingua(9999, Me.Text) & " - " & connessione.nome
            ButtonSeleziona.Text = systemDB.VociLingua(9999, ButtonSeleziona.Text)
            ButtonChiudi.Text = systemDB.VociLingua(9999, ButtonChiudi.Text)
            DataGridViewElenco.DataSource = New DbArchivio().GetElencoArchivi(connessione.tipo, connessione.stringa)
            For Each col As DataGridViewColumn In DataGridViewElenco.Columns
                ' Only the name, comments and owner columns stay visible. Codice stays bound but
                ' hidden, and ButtonSeleziona_Click still reads it from the current row.
                col.Visible = (col.Name = "Nome" Or col.Name = "Commenti" Or col.Name = "DescrOwner")
            Next
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonSeleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSeleziona.Click, DataGridViewElenco.CellDoubleClick
        Try
            ' With no current row the click does nothing, so codiceScelto keeps -1 and nomeScelto
            ' stays empty.
            If DataGridViewElenco.CurrentRow Is Nothing Then Exit Sub
            codiceScelto = CInt(DataGridViewElenco.CurrentRow.Cells("Codice").Value)
            nomeScelto = DataGridViewElenco.CurrentRow.Cells("Nome").Value.ToString
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
