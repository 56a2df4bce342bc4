''' <summary>
''' Cambio della password di un utente. Per il proprio utente chiede la password attuale e toglie
''' l'obbligo di cambiarla; l'amministratore che assegna la password a un altro utente lo attiva,
''' e quell'utente dovrà cambiarla al primo accesso.
''' </summary>
Public Class PwdChange

    ''' <summary>
    ''' Sets which branch ButtonOK_Click takes. Utente changes a login password through UserSetPwd,
    ''' and Archivio changes the current archive's password through CambiaPwdArchivio. The caller
    ''' sets it before showing the form, because Load reads it.
    ''' </summary>
    Friend tipoPwd As PwdType = PwdType.Utente
    ''' <summary>
    ''' Whose password is being changed. It is shown in the title bar, and for Utente it is compared
    ''' with actUser.UserID to tell a user's own change from an administrator's.
    ''' </summary>
    Friend userID As String = ""

    ''' <summary>
    ''' True only when the logged-in user changes their own login password. Only then is the current
    ''' password checked, required to differ from the new one, and the must-change flag cleared.
    ''' </summary>
    Private ReadOnly Property PropriaPwd As Boolean
        Get
            Return tipoPwd = PwdType.Utente AndAlso userID = actUser.UserID
        End Get
    End Property

    Private Sub PwdChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ColoraForm(Me)
            Me.Text = systemDB.get_VociLingua(9999, Me.Text) & " - " & userID
            LabelPwdAttuale.Text = systemDB.get_VociLingua(9999, LabelPwdAttuale.Text)
            LabelPwdNuova.Text = systemDB.get_VociLingua(9999, LabelPwdNuova.Text)
            LabelPwdConferma.Text = systemDB.get_VociLingua(9999, LabelPwdConferma.Text)
            ButtonAnnulla.Text = systemDB.get_VociLingua(2031, ButtonAnnulla.Text)
            ' The current-password field shows for one's own password and for the archive. An
            ' administrator setting another user's password sees only the new and confirm fields.
            LabelPwdAttuale.Visible = PropriaPwd Or tipoPwd = PwdType.Archivio
            TextBoxPwdAttuale.Visible = PropriaPwd Or tipoPwd = PwdType.Archivio
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Dim utente As New Utente
        Try
            ' Checks the current password by attempting a login; any result other than 1 counts as
            ' wrong. This check is skipped for the archive and for other users' passwords.
            If PropriaPwd AndAlso systemDB.UserLogin(userID, TextBoxPwdAttuale.Text, utente) <> 1 Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "Password attuale errata."))
                TextBoxPwdAttuale.Focus()
                Exit Sub
            End If
            ' An empty new password is refused only for user passwords. For the archive it goes on
            ' to the remaining checks.
            If TextBoxPwdNuova.Text = "" And tipoPwd = PwdType.Utente Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2025, "Campo obbligatorio"))
                TextBoxPwdNuova.Focus()
                Exit Sub
            End If
            If TextBoxPwdNuova.Text <> TextBoxPwdConferma.Text Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "La conferma non corrisponde alla nuova password."))
                TextBoxPwdConferma.Focus()
                Exit Sub
            End If
            ' Example: current "abc" and new "abc" is refused for one's own password. An
            ' administrator may set any value.
            If PropriaPwd AndAlso TextBoxPwdNuova.Text = TextBoxPwdAttuale.Text Then
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(9999, "La nuova password deve essere diversa dalla attuale."))
                TextBoxPwdNuova.Focus()
                Exit Sub
            End If
            If tipoPwd = PwdType.Archivio Then
                ' Password dell'archivio corrente (userID = CF del proprietario; vuota = nessuna): i controlli sono di CambiaPwdArchivio
                If archivioDB.CambiaPwdArchivio(userID, TextBoxPwdAttuale.Text, TextBoxPwdNuova.Text) <= 0 Then Exit Sub
                Messaggio(TipoMsg.Info, systemDB.get_VociLingua(9999, "Modifica effettuata"))
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            ElseIf systemDB.UserSetPwd(userID, TextBoxPwdNuova.Text, Not PropriaPwd) > 0 Then
                ' Clears the flag on the session user as well, so this session stops asking for a
                ' change.
                If PropriaPwd Then actUser.MustChangePwd = False
                Messaggio(TipoMsg.Info, systemDB.get_VociLingua(9999, "Modifica effettuata"))
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' Reached when UserSetPwd returns 0 or less. The form stays open so the user can
                ' retry.
                Messaggio(TipoMsg.Exclamation, systemDB.get_VociLingua(2074, "Errore. Impossibile portare a termine l'operazione."))
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

End Class
