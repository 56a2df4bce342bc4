' Loads and shows one zoom record in a form that runs either editable or read-only. Load colours
' the form, sets up the tab pages and calls Aggiorna, which loads the data, sets the state through
' CambiaStato and sets the title. CambiaStato sets _stato and _modificato, and FormClosing reads
' _modificato to ask before changes are discarded.
Partial Public Class L_EsameZoom
    Inherits System.Windows.Forms.Form

#Region "Variabili generali"

#End Region

#Region "Aggiorna"

    Public Sub Aggiorna()
        Try
            ' The bar is incremented four times below, and Finally always switches it off, even
            ' when a step throws.
            MainMenu.ProgressBar_Attiva(301, 30)
            MainMenu.ProgressBar_Incrementa()
            _formAttivo = False
            _formAttivo = True
            MainMenu.ProgressBar_Incrementa()
            Carica()
            MainMenu.ProgressBar_Incrementa()
            If editabile Then
                CambiaStato("edit")
            Else
                CambiaStato("readOnly")
            End If
            LeggiLabel()
            ' The chart button shows only when the zoom type is 1; CambiaStato has already set
            ' whether it is enabled.
            GraficoToolStripButton.Visible = (actZoom.tipoZoom = 1)
            Me.Text = etichetta

            MainMenu.ProgressBar_Incrementa()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        Finally
            MainMenu.ProgressBar_Disattiva()
        End Try
    End Sub

#End Region

#Region "Form"

    Private Sub L_EsameZoom_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Entering edit state sets _modificato, so closing an editable form always asks, even
            ' if nothing changed; answering No cancels the close.
            If _modificato Then
                If MessageBox.Show(FunzioniLoc.systemDB.VociLingua(5574, "Annullare le modifiche?"),
                    My.Application.Info.Title,
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_EsameZoom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FunzioniGen.ColoraForm(Me)
            visualizzaTabPage()
            Aggiorna()
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub L_EsameZoom_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        FunzioniGen.ColoraForm(Me)
    End Sub

#End Region

#Region "Cambia stato"

    Private Sub CambiaStato(ByVal newStato As String)
        Try
            _stato = newStato
            ' Any other state string leaves _modificato and the panel as they were, but the
            ' buttons below are still set.
            Select Case _stato
                Case "readOnly"
                    _modificato = False
                    FunzioniGen.abilitaOggetti(Panel1, False)
                Case "edit"
                    _modificato = True
                    FunzioniGen.abilitaOggetti(Panel1, True)
            End Select
            GraficoToolStripButton.Enabled = _stato <> "edit"
            SalvaEsciToolStripButton.Enabled = _stato = "edit"
            AnnullaEsciToolStripButton.Enabled = True
            ' When this system parameter is "S", the form leaves its MDI parent and moves to the
            ' top-left corner.
            If FunzioniLoc.systemDB.Parametro(ASP_Db.DbSistema.ParamType.SysBloccaMenuCascata) = "S" Then
                Me.MdiParent = Nothing
                Me.Location = New Point(0, 0)
            End If
        Catch ex As Exception
            FunzioniGen.ExceptionMessage(ex)
        End Try
    End Sub

#End Region

End Class
