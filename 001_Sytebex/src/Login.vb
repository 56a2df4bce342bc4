''' <summary>
''' Accesso dell'utente: login e password controllati sulla tabella utenti del DB di sistema. Se
''' corretti riempie actUser (l'amministratore, tipo 0, entra in modalità amministratore); se la
''' finestra si chiude senza accesso actUser resta non loggato.
''' </summary>
Public Class Login

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ColoraForm(Me)
            Me.Text = systemDB.get_VociLingua(9999, Me.Text)
            LabelUserID.Text = systemDB.get_VociLingua(9999, LabelUserID.Text)
            LabelPwd.Text = systemDB.get_VociLingua(9999, LabelPwd.Text)
            ButtonAnnulla.Text = systemDB.get_VociLingua(2031, ButtonAnnulla.Text)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Dim utente As New Utente
        Try
            Select Case systemDB.UserLogin(TextBoxUserID.Text, TextBoxPwd.Text, utente)
                Case 1
                    actUser = utente
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Case -1
                    Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Utente disattivato: chiedere all'amministratore di assegnare una password."))
                Case Else
                    Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Login o password errati."))
                    TextBoxPwd.Text = ""
                    TextBoxPwd.Focus()
            End Select
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
