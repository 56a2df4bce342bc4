' Implements the main MDI window's menu handlers for add-on licensing, window arrangement, help
' links and credits, along with caption localisation and the form's load and close lifecycle. On
' load the status bar is refreshed, LeggiLabel localises every caption, and UserLogin closes any
' open archive, shows the login dialog, forces a password change when required and reopens the
' last archive for non-admin users. The shared field _flagInChiusura links login and closing: once
' it is set, FormClosing no longer asks for confirmation. Both UserLogin and FormClosing call
' archivioDB.ChiudiDB first and stop if the archive is still connected afterwards.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D

Partial Public Class MainMenu
    Inherits System.Windows.Forms.Form

#Region "Menu Custom"

    ''' <summary>
    ''' Switches the custom version to "DEV", but only when VersioniCustom.CustPermesso grants
    ''' "sviluppo". CambiaStato runs after the assignment, so it sees the new version. Any exception
    ''' goes to ExceptionMessage instead of escaping the click event.
    ''' </summary>
    Private Sub mnuCustom_SceltaVersione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCustom_SceltaVersione.Click
        Try
            If VersioniCustom.CustPermesso("sviluppo") Then
                VersioniCustom.CustVersione = "DEV"
                CambiaStato()
            End If
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a numbered text menu in idKeyPc and shows it in an InputBox. The choices depend on
    ''' whether the add-on is active and on whether the user is a logged-in administrator. Example:
    ''' an admin with an inactive add-on sees options 0 to 3, with "3" prefilled, so pressing Enter
    ''' exits.
    ''' </summary>
    Private Sub mnuCustom_Gestione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCustom_Gestione.Click
        Dim aggiornato As Boolean = False
        Dim operaz, idKeyPc As String
        Dim dataScadenza As String = ""       '2016/01/01
        Dim pcCode As String = ""
        Dim siteUrl As Object = "https://www.sviluppo-software.example/sytebex_addon.html"

        Try
            ' aggiornato becomes True only when AddOnGetInfo("attivo") returns exactly "S". Any
            ' other value, including an empty string, is treated as inactive.
            If VersioniCustom.AddOnGetInfo("attivo") = "S" Then aggiornato = True
            dataScadenza = VersioniCustom.AddOnGetInfo("scadenza")

            idKeyPc = "Add-on PRO "
            If aggiornato Then
                idKeyPc &= "ATTIVO"
                idKeyPc &= vbCrLf & "Scadenza: " & dataScadenza
            Else
                idKeyPc &= "Non attivo"
            End If
            idKeyPc &= vbCrLf
            idKeyPc &= vbCrLf & "SELEZIONA OPZIONE:"
            idKeyPc &= vbCrLf & "0 - Info su Add-on Pro"
            ' Users who are not logged in, or not admins, get only the info and exit options, with
            ' "1" prefilled. Any answer other than "0" simply returns, so the PC code and
            ' activation steps are never reachable for them.
            If Not (actUser.IsLoggato And actUser.IsAdmin) Then
                idKeyPc &= vbCrLf & "1 - Esci"
                operaz = "1"
                idKeyPc &= vbCrLf
                operaz = InputBox(idKeyPc, My.Application.Info.Title, operaz)
                If operaz = "0" Then Process.Start(siteUrl)
                Exit Sub
            End If
            idKeyPc &= vbCrLf & "1 - Ottieni codice ID di questo PC"
            ' The exit option's number shifts with the add-on state: it is 2 when active and 3
            ' when inactive. That number is also the InputBox default, so accepting the default
            ' always exits.
            If aggiornato Then
                idKeyPc &= vbCrLf & "2 - Esci"
                operaz = "2"
            Else
                idKeyPc &= vbCrLf & "2 - Attiva Add-on Pro"
                idKeyPc &= vbCrLf & "3 - Esci"
                operaz = "3"
            End If

            idKeyPc &= vbCrLf
            operaz = InputBox(idKeyPc, My.Application.Info.Title, operaz)
            ' Non-numeric input, including the empty string returned on Cancel, maps to -1 and
            ' matches no Case. A numeric input such as "3" or "2.5" becomes a Double that also
            ' matches no Case. In both cases the handler ends without doing anything.
            Select Case If(IsNumeric(operaz), CDbl(operaz), -1)
                Case 0
                    Process.Start(siteUrl)
                Case 1
                    ' The PC code is put on the clipboard (cleared first) and also shown in the
                    ' message, so the user can pass it on when asking for activation.
                    pcCode = VersioniCustom.AddOnGetInfo("codicePc")
                    Clipboard.Clear()
                    Clipboard.SetText(pcCode)
                    idKeyPc = "Il codice ID di questo PC:   " & pcCode & vbCrLf & vbCrLf & vbCrLf
                    idKeyPc &= vbCrLf & "Il codice è stato copiato negli Appunti."
                    idKeyPc &= vbCrLf & "Comunicare il codice per chiedere l'attivazione di Add-on Pro."
                    Messaggio(TipoMsg.Info, idKeyPc)
                Case 2
                    ' When the add-on is already active, option 2 is the exit entry, so this guard
                    ' turns that choice into a no-op.
                    If Not aggiornato Then
                        idKeyPc = "Per attivare Add-on PRO inserisci il codice di attivazione"
                        operaz = InputBox(idKeyPc, My.Application.Info.Title)
                        ' An empty activation code, which is also what Cancel returns, skips the
                        ' attempt and shows no message.
                        If Not operaz = "" Then
                            ' AddOnAttiva alone decides success or failure here. On success the
                            ' message asks for a restart; the running session keeps the aggiornato
                            ' value it read at the start.
                            If VersioniCustom.AddOnAttiva(operaz) Then
                                idKeyPc = "Attivazione di Add-on Pro completata."
                                idKeyPc &= vbCrLf & "Riavviare Sytebex NE per rendere effettiva la modifica."
                                Messaggio(TipoMsg.Info, idKeyPc)
                            Else
                                idKeyPc = "Codice di attivazione non valido"
                                Messaggio(TipoMsg.Critical, idKeyPc)
                            End If
                        End If
                    End If
            End Select

        Catch ex As Exception
            ExceptionMessage(ex)
        End Try

    End Sub

#End Region


#Region "Menu Finestra"

    Private Sub mnuFinestra_Sovrapponi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFinestra_Sovrapponi.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub mnuFinestra_AffiancaVert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFinestra_AffiancaVert.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub mnuFinestra_AffiancaOrizz_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFinestra_AffiancaOrizz.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    ''' <summary>
    ''' Minimises every open MDI child one by one. Riprístina below reverses this by setting each
    ''' child back to Normal.
    ''' </summary>
    Private Sub mnuFinestra_Riduci_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFinestra_Riduci.Click
        Dim frmMDI As Form
        For Each frmMDI In MdiChildren
            frmMDI.WindowState = FormWindowState.Minimized
        Next
    End Sub

    Private Sub mnuFinestra_Ripristina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFinestra_Ripristina.Click
        Dim frmMDI As Form
        For Each frmMDI In MdiChildren
            frmMDI.WindowState = FormWindowState.Normal
        Next
    End Sub

    Private Sub mnuFinestra_DisponiIcone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFinestra_DisponiIcone.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Asks each MDI child to close. MdiChildren returns an array, so children closing during the
    ''' loop do not disturb the iteration. A child that cancels its own FormClosing stays open.
    ''' </summary>
    Private Sub mnuFinestra_Chiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFinestra_Chiudi.Click
        For Each frmMDI As Form In MdiChildren
            frmMDI.Close()
        Next
    End Sub

#End Region

#Region "Menu Help"

    Private Sub mnuHelp_Manuale_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_Manuale.Click
        Try
            ' The manual is looked up next to the executable, in the application directory.
            ' Process.Start opens it with the shell's associated viewer, and a missing file or
            ' absent viewer surfaces through ExceptionMessage.
            Dim helpPath As String = My.Application.Info.DirectoryPath & "\SytebexNE_Manuale.pdf"
            Process.Start(helpPath)
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the next two pass a fixed web address to Process.Start, so the default
    ''' browser opens it. Any failure is reported through ExceptionMessage and does not propagate
    ''' out of the menu event.
    ''' </summary>
    Private Sub mnuHelp_Link_MedicoCompetente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_Link_MedicoCompetente.Click
        Try
            Process.Start("http://www.portale-medicina.example")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuHelp_Link_Sytebex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_Link_Sytebex.Click
        Try
            Process.Start("http://sytebex.portale-medicina.example")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuHelp_Link_SviluppoSW_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_Link_SviluppoSW.Click
        Try
            Process.Start("http://www.sviluppo-software.example")
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub

    Private Sub mnuHelp_Credits_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp_Credits.Click
        Dim dlgSplash As New SplashScreen
        Try
            ' stato is assigned before ShowDialog. ShowDialog blocks until the dialog closes, and
            ' the dialog is disposed afterwards.
            dlgSplash.stato = 3
            dlgSplash.ShowDialog(Me)
            dlgSplash.Dispose()
        Catch ex As Exception
            ExceptionMessage(ex)
        End Try
    End Sub


#End Region

#Region "Form Methods"

    ''' <summary>
    ''' Refresh invalidates and immediately repaints the form and its child controls on every size
    ''' change.
    ''' </summary>
    Private Sub MainMenu_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Confirms closing, closes the archive, and cancels the close if the archive is still
    ''' connected. Otherwise it runs the status-bar progress sequence and sets _flagInChiusura.
    ''' </summary>
    Private Sub MainMenu_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Not _flagInChiusura Then
            ' The Yes/No prompt is skipped when _flagInChiusura is already set, for example by
            ' UserLogin after a failed login or an unchanged expired password. A "No" answer
            ' cancels the close before the archive is touched.
            If Messaggio(TipoMsg.YesNo, systemDB.VociLingua(2001, "Chiudere l'applicazione?")) = MsgBoxResult.No Then
                e.Cancel = True
                Return
            End If
        End If

        'Chiusura e salvataggio del db
        Call archivioDB.ChiudiDB(False)

        ' ChiudiDB(False) may leave the connection open. In that case the close is cancelled, so
        ' the form never closes while still connected to an archive.
        If archivioDB.IsConnesso Then
            e.Cancel = True
        Else
            ' The progress bar is started with 100000 and 1000, then incremented until its Value
            ' exceeds 100000, and then turned off. After that, _flagInChiusura is set so any later
            ' closing pass skips the confirmation.
            ProgressBar_Attiva(100000, 1000, False, "", False)
            While StatusBar_ProgressBar.Value <= 100000
                ProgressBar_Incrementa()
            End While
            ProgressBar_Disattiva()
            _flagInChiusura = True
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the status bar and captions are updated before UserLogin, so the login
    ''' dialog appears over a fully localised main window. UserLogin may close the form from here.
    ''' </summary>
    Private Sub MainMenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Label MDI
        AggiornaStatusBar()
        LeggiLabel()

        'Login utente
        UserLogin()

    End Sub

    ''' <summary>
    ''' Replaces each menu, submenu and toolbar caption with systemDB.VociLingua, passing a numeric
    ''' id together with the control's current text. Entries with the same meaning share an id; for
    ''' example, 5527 and 5528 serve the Nuovo, Apri and Unisci subitems, so they always read alike.
    ''' </summary>
    Private Sub LeggiLabel()
        'ToolStripMenu
        mnuArchivio.Text = systemDB.VociLingua(1001, mnuArchivio.Text)
        mnuArchivio_Nuovo.Text = systemDB.VociLingua(1002, mnuArchivio_Nuovo.Text)
        mnuArchivio_Nuovo_Wsx.Text = systemDB.VociLingua(5527, mnuArchivio_Nuovo_Wsx.Text)
        mnuArchivio_Nuovo_Db.Text = systemDB.VociLingua(5528, mnuArchivio_Nuovo_Db.Text)
        mnuArchivio_Apri.Text = systemDB.VociLingua(1003, mnuArchivio_Apri.Text)
        mnuArchivio_Apri_Wsx.Text = systemDB.VociLingua(5527, mnuArchivio_Apri_Wsx.Text)
        mnuArchivio_Apri_Db.Text = systemDB.VociLingua(5528, mnuArchivio_Apri_Db.Text)
        mnuArchivio_Chiudi.Text = systemDB.VociLingua(5529, mnuArchivio_Chiudi.Text)
        mnuArchivio_Connessioni.Text = systemDB.VociLingua(9999, mnuArchivio_Connessioni.Text)
        mnuArchivio_Elimina.Text = systemDB.VociLingua(9999, mnuArchivio_Elimina.Text)
        mnuArchivio_ImpSoltevik.Text = systemDB.VociLingua(5550, mnuArchivio_ImpSoltevik.Text)
        mnuArchivio_ImpWinSoltevik.Text = systemDB.VociLingua(1012, mnuArchivio_ImpWinSoltevik.Text)
        mnuArchivio_Unisci.Text = systemDB.VociLingua(1027, mnuArchivio_Unisci.Text)
        mnuArchivio_Unisci_Wsx.Text = systemDB.VociLingua(5527, mnuArchivio_Unisci_Wsx.Text)
        mnuArchivio_Unisci_Db.Text = systemDB.VociLingua(5528, mnuArchivio_Unisci_Db.Text)
        mnuArchivio_Password.Text = systemDB.VociLingua(9999, mnuArchivio_Password.Text)
        mnuArchivio_Esci.Text = systemDB.VociLingua(1005, mnuArchivio_Esci.Text)

        mnuAnagrafiche.Text = systemDB.VociLingua(1006, mnuAnagrafiche.Text)
        mnuAnagrafiche_Ditte.Text = systemDB.VociLingua(5530, mnuAnagrafiche_Ditte.Text)
        mnuAnagrafiche_Lavoratori.Text = systemDB.VociLingua(1008, mnuAnagrafiche_Lavoratori.Text)
        mnuAnagrafiche_Struttura.Text = systemDB.VociLingua(5467, mnuAnagrafiche_Struttura.Text)

        mnuUtil.Text = systemDB.VociLingua(1009, mnuUtil.Text)
        mnuUtil_INT.Text = systemDB.VociLingua(9999, mnuUtil_INT.Text)
        mnuUtil_NDN.Text = systemDB.VociLingua(9999, mnuUtil_NDN.Text)
        mnuUtil_TXT.Text = systemDB.VociLingua(9999, mnuUtil_TXT.Text)
        mnuUtil_Tariffe.Text = systemDB.VociLingua(9999, mnuUtil_Tariffe.Text)
        mnuUtil_LogModifiche.Text = systemDB.VociLingua(9999, mnuUtil_LogModifiche.Text)
        mnuUtil_ElenchiLav.Text = systemDB.VociLingua(9999, mnuUtil_ElenchiLav.Text)
        mnuUtil_ProgrAnnuale.Text = systemDB.VociLingua(9999, mnuUtil_ProgrAnnuale.Text)
        mnuUtil_ProgrGruppi.Text = systemDB.VociLingua(9999, mnuUtil_ProgrGruppi.Text)

        mnuManut.Text = systemDB.VociLingua(9999, mnuManut.Text)
        mnuManut_EliminaRimossi.Text = systemDB.VociLingua(9999, mnuManut_EliminaRimossi.Text)
        mnuManut_EliminaOrfani.Text = systemDB.VociLingua(9999, mnuManut_EliminaOrfani.Text)
        mnuManut_ImportaExcel.Text = systemDB.VociLingua(9999, mnuManut_ImportaExcel.Text)

        mnuPR.Text = systemDB.VociLingua(9999, mnuPR.Text)
        mnuPR_Esplora.Text = systemDB.VociLingua(9999, mnuPR_Esplora.Text)
        mnuPR_Modifica.Text = systemDB.VociLingua(9999, mnuPR_Modifica.Text)
        mnuPR_Modifica_Aziende.Text = systemDB.VociLingua(9999, mnuPR_Modifica_Aziende.Text)
        mnuPR_Modifica_Mansioni.Text = systemDB.VociLingua(9999, mnuPR_Modifica_Mansioni.Text)
        mnuPR_Modifica_Rischi.Text = systemDB.VociLingua(9999, mnuPR_Modifica_Rischi.Text)
        mnuPR_Modifica_Esami.Text = systemDB.VociLingua(9999, mnuPR_Modifica_Esami.Text)
        mnuPR_Archivio_da_PR.Text = systemDB.VociLingua(9999, mnuPR_Archivio_da_PR.Text)
        mnuPR_Archivio_da_PR_Aziende.Text = systemDB.VociLingua(9999, mnuPR_Archivio_da_PR_Aziende.Text)
        mnuPR_Archivio_da_PR_Lavoratori.Text = systemDB.VociLingua(9999, mnuPR_Archivio_da_PR_Lavoratori.Text)
        mnuPR_ImportaDaArchivio.Text = systemDB.VociLingua(9999, mnuPR_ImportaDaArchivio.Text)
        mnuPR_ImportaDaArchivio_WXS.Text = systemDB.VociLingua(9999, mnuPR_ImportaDaArchivio_WXS.Text)
        mnuPR_ImportaDaArchivio_DB.Text = systemDB.VociLingua(9999, mnuPR_ImportaDaArchivio_DB.Text)
        mnuPR_Importa.Text = systemDB.VociLingua(9999, mnuPR_Importa.Text)
        mnuPR_Esporta.Text = systemDB.VociLingua(9999, mnuPR_Esporta.Text)

        'ToolStripMenu
        mnuSistema.Text = systemDB.VociLingua(1058, mnuSistema.Text)
        mnuSistema_Visualizza.Text = systemDB.VociLingua(5531, mnuSistema_Visualizza.Text)
        mnuSistema_Visualizza_Toolbar.Text = systemDB.VociLingua(5532, mnuSistema_Visualizza_Toolbar.Text)
        mnuSistema_Visualizza_Statusbar.Text = systemDB.VociLingua(5533, mnuSistema_Visualizza_Statusbar.Text)
        mnuSistema_Opzioni.Text = systemDB.VociLingua(5239, mnuSistema_Opzioni.Text)
        mnuSistema_Opzioni_CartellaAllegatiLoc.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_CartellaAllegatiLoc.Text)
        mnuSistema_Opzioni_Test.Text = systemDB.VociLingua(5396, mnuSistema_Opzioni_Test.Text)
        mnuSistema_Opzioni_TemaClassic.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_TemaClassic.Text)
        mnuSistema_Opzioni_CertificatoEvravel.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_CertificatoEvravel.Text)
        mnuSistema_Opzioni_CartellaAllegatiRem.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_CartellaAllegatiRem.Text)
        mnuSistema_Opzioni_BloccaCascata.Text = systemDB.VociLingua(5246, mnuSistema_Opzioni_BloccaCascata.Text)
        mnuSistema_Opzioni_BloccaTrad.Text = systemDB.VociLingua(5240, mnuSistema_Opzioni_BloccaTrad.Text)
        mnuSistema_Opzioni_OmettiDataStampa.Text = systemDB.VociLingua(5377, mnuSistema_Opzioni_OmettiDataStampa.Text)
        mnuSistema_Opzioni_Certificato.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato.Text)
        mnuSistema_Opzioni_Certificato_Protocollo.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_Protocollo.Text)
        mnuSistema_Opzioni_Certificato_UltimiEsami.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_UltimiEsami.Text)
        mnuSistema_Opzioni_Certificato_Date.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_Date.Text)
        mnuSistema_Opzioni_Certificato_ProxScadenza.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_ProxScadenza.Text)
        mnuSistema_Opzioni_Certificato_NumPagina.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_NumPagina.Text)
        mnuSistema_Opzioni_Certificato_FirmaLav.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_FirmaLav.Text)
        mnuSistema_Opzioni_Certificato_Residenza.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_Residenza.Text)
        mnuSistema_Opzioni_Certificato_RapportoLav.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_Certificato_RapportoLav.Text)
        mnuSistema_Opzioni_CartSan.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_CartSan.Text)
        mnuSistema_Opzioni_CartSan_FirmaLav.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_CartSan_FirmaLav.Text)
        mnuSistema_Opzioni_ContaLavLivelliInf.Text = systemDB.VociLingua(9999, mnuSistema_Opzioni_ContaLavLivelliInf.Text)
        mnuSistema_DbSistema.Text = systemDB.VociLingua(9999, mnuSistema_DbSistema.Text)
        mnuSistema_Utenti.Text = systemDB.VociLingua(1029, mnuSistema_Utenti.Text)
        mnuSistema_DatiUtente.Text = systemDB.VociLingua(5534, mnuSistema_DatiUtente.Text)
        mnuSistema_Password.Text = systemDB.VociLingua(1030, mnuSistema_Password.Text)
        mnuSistema_Login.Text = systemDB.VociLingua(1069, mnuSistema_Login.Text)

        'Custom
        mnuCustom.Text = systemDB.VociLingua(9999, mnuCustom.Text)
        mnuCustom_SceltaVersione.Text = systemDB.VociLingua(9999, mnuCustom_SceltaVersione.Text)
        mnuCustom_Gestione.Text = systemDB.VociLingua(9999, mnuCustom_Gestione.Text)
        mnuCustom_Reset.Text = systemDB.VociLingua(9999, mnuCustom_Reset.Text)
        'ToolStripMenu Lingua (disabilitare transitoriamente SelectIndexChanged)
        _flagAggiornamentoLingua = True
        mnuSistema_Lingua.Items.Clear()
        mnuSistema_Lingua.Items.Add(systemDB.VociLingua(5545, "Italiano"))
        mnuSistema_Lingua.Items.Add(systemDB.VociLingua(5546, "Inglese"))
        mnuSistema_Lingua.Items.Add(systemDB.VociLingua(5547, "Francese"))
        mnuSistema_Lingua.Items.Add(systemDB.VociLingua(5548, "Tedesco"))
        mnuSistema_Lingua.Items.Add(systemDB.VociLingua(5549, "Spagnolo"))
        ' The stored LocLingua value is 1-based and follows the order of the five Add calls above.
        ' For example, a stored "2" selects Items(1), the second entry. The flag is cleared only
        ' after this assignment, so the selection made here is also covered.
        mnuSistema_Lingua.SelectedItem = mnuSistema_Lingua.Items(CInt(systemDB(DbSistema.ParamType.LocLingua)) - 1)
        _flagAggiornamentoLingua = False


        mnuFinestra.Text = systemDB.VociLingua(5535, mnuFinestra.Text)
        mnuFinestra_Sovrapponi.Text = systemDB.VociLingua(5536, mnuFinestra_Sovrapponi.Text)
        mnuFinestra_AffiancaOrizz.Text = systemDB.VociLingua(5537, mnuFinestra_AffiancaOrizz.Text)
        mnuFinestra_AffiancaVert.Text = systemDB.VociLingua(5538, mnuFinestra_AffiancaVert.Text)
        mnuFinestra_Riduci.Text = systemDB.VociLingua(5539, mnuFinestra_Riduci.Text)
        mnuFinestra_Ripristina.Text = systemDB.VociLingua(5567, mnuFinestra_Ripristina.Text)
        mnuFinestra_DisponiIcone.Text = systemDB.VociLingua(5540, mnuFinestra_DisponiIcone.Text)
        mnuFinestra_Chiudi.Text = systemDB.VociLingua(5541, mnuFinestra_Chiudi.Text)

        ' The help menu caption is the fixed "?" and is not looked up through VociLingua.
        mnuHelp.Text = "?"
        mnuHelp_Manuale.Text = systemDB.VociLingua(5542, mnuHelp_Manuale.Text)
        mnuHelp_Link.Text = systemDB.VociLingua(5543, mnuHelp_Link.Text)
        mnuHelp_Link_MedicoCompetente.Text = systemDB.VociLingua(9999, mnuHelp_Link_MedicoCompetente.Text)
        mnuHelp_Link_Sytebex.Text = systemDB.VociLingua(9999, mnuHelp_Link_Sytebex.Text)
        mnuHelp_Link_SviluppoSW.Text = systemDB.VociLingua(9999, mnuHelp_Link_SviluppoSW.Text)
        mnuHelp_Credits.Text = systemDB.VociLingua(5544, mnuHelp_Credits.Text)

        'Toolbar
        NewToolStripButton.Text = systemDB.VociLingua(5561, NewToolStripButton.Text)
        OpenToolStripButton.Text = systemDB.VociLingua(5562, OpenToolStripButton.Text)
        DitteToolStripButton.Text = systemDB.VociLingua(5530, DitteToolStripButton.Text)
        LavoratoriToolStripButton.Text = systemDB.VociLingua(1008, LavoratoriToolStripButton.Text)
        StrutturaToolStripButton.Text = systemDB.VociLingua(5467, StrutturaToolStripButton.Text)

    End Sub

#End Region

    ''' <summary>
    ''' Runs the full login sequence. It is called from MainMenu_Load and, because it first closes
    ''' any open archive, also works for switching user on a running form.
    ''' </summary>
    Private Sub UserLogin()
        Dim flagOpenOk As Integer
        Dim progArchTipo As DataAccess.Database.DbType
        Dim indElencoConn As Integer
        Dim indElencoDb As Integer
        Dim nomeArch As String

        Dim dlgLogin As New Login

        ' No login is attempted while an archive is open: if ChiudiDB leaves it connected, the
        ' method returns and the current user stays in place.
        Call archivioDB.ChiudiDB(False)

        If archivioDB.IsConnesso Then
            Exit Sub
        End If

        ' The current user is reset before the dialog, so an earlier session cannot leave
        ' IsLoggato true if this login is abandoned.
        actUser.Reset()
        dlgLogin.ShowDialog(Me)
        dlgLogin.Dispose()


        ' A failed or cancelled login closes the main form. _flagInChiusura is set first so
        ' FormClosing does not ask for confirmation.
        If Not actUser.IsLoggato Then
            Me._flagInChiusura = True
            Me.Close()
        End If

        'Se l'utente ha il flag mustChange o la pwd è scaduta imposto la modifica della pwd
        If Not _flagInChiusura Then
            CambiaStato()
            ' For an expired or must-change password, the password menu handler is called directly
            ' with Nothing as its EventArgs. MustChangePwd is then checked again, and if the user
            ' did not change the password, the application closes without a prompt.
            If actUser.MustChangePwd Then
                Messaggio(TipoMsg.Info, systemDB.VociLingua(5526, "La password è scaduta"))
                mnuSistema_Password_Click(Me, Nothing)
                If actUser.MustChangePwd Then
                    Me._flagInChiusura = True
                    Me.Close()
                End If
            End If
        End If

        If Not _flagInChiusura Then
            ' The last archive is reopened automatically only for a logged-in user who is not an
            ' admin. Admins start with no archive open.
            If actUser.IsLoggato And (Not actUser.IsAdmin) Then

                'Apri ultimo db utilizzato
                If Not (systemDB(DbSistema.ParamType.LocUltimoArchivioTipo) = "") And Not (systemDB(DbSistema.ParamType.LocUltimoArchivioIndiceConn) = "") And Not (systemDB(DbSistema.ParamType.LocUltimoArchivioIndice) = "") And Not (systemDB(DbSistema.ParamType.LocUltimoArchivioNome) = "") Then
                    ' The type and both indices are stored as text and converted with CInt before
                    ' being passed to ApriArchivioDati, together with the stored archive name.
                    progArchTipo = CInt(systemDB(DbSistema.ParamType.LocUltimoArchivioTipo))
                    indElencoConn = CInt(systemDB(DbSistema.ParamType.LocUltimoArchivioIndiceConn))
                    indElencoDb = CInt(systemDB(DbSistema.ParamType.LocUltimoArchivioIndice))
                    nomeArch = systemDB(DbSistema.ParamType.LocUltimoArchivioNome)
                    flagOpenOk = ApriArchivioDati(progArchTipo, indElencoConn, indElencoDb, nomeArch)
                End If

            End If
        End If

    End Sub


End Class
