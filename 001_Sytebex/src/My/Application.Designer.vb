Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        'Il database di sistema è aperto prima che MainMenu_Load lo usi; la versione standard
        '(nessuna personalizzata) legge la validità dell'add-on memorizzata prima dei permessi del menu
        Protected Overrides Sub OnCreateMainForm()
            systemDB = New DbSistema
            systemDB.Apri()
            VersioniCustom.CustVersione = ""
            Me.MainForm = Global.Sytebex.MainMenu
        End Sub

    End Class

End Namespace
